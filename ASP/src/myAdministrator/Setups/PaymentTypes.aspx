<%@ Page Title="Administrator: Payment Types" Language="VB" MasterPageFile="~/myAdministrator/iAdmin.master" AutoEventWireup="true" Inherits="myAdministrator_Setups_PaymentTypes" Codebehind="PaymentTypes.aspx.vb" %>
<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" Runat="Server">
    <asp:HiddenField ID="hdnID" runat="server" />
    <table class="adminlist">
        <thead>
            <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" Text="Other Payment Types Setup"></asp:Label></th></tr>
            <tr><td colspan="2"><asp:Label ID="lblinform" runat="server" Text="Columns marked (*) are Required"></asp:Label></td></tr>
        </thead>
        <tbody>
            <tr>
                <td><asp:Label ID="lbTitle" runat="server" Text="Payment Type:"></asp:Label></td>
                <td>
                    <asp:TextBox ID="txtType" runat="server"></asp:TextBox>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" 
                        ControlToValidate="txtType" ErrorMessage="Payment Type is required">*</asp:RequiredFieldValidator>
                </td>
            </tr>
        </tbody>
        <tfoot>
            <tr>
                <td colspan="2">
                    <asp:Button ID="btnSave" CssClass="button" runat="server" Text="Save" onclick="btnSave_Click" />
                    <input type="button" value="Cancel" onclick="self.location='default.aspx'" class="button" />
                </td>
            </tr>
        </tfoot>
    </table>
    <p>&nbsp;</p>
    <asp:GridView ID="grd" runat="server" AutoGenerateColumns="False" 
        DataKeyNames="TypeID" onrowdeleting="grd_Delete">
        <Columns>
            <asp:BoundField DataField="TypeID" HeaderText="ID" />
            <asp:BoundField DataField="Type" HeaderText="Payment Type" />
            <asp:TemplateField HeaderText="Edit">
                <ItemTemplate>
                    <a href="PaymentTypes.aspx?ID=<%# Convert.ToString(Eval("TypeID")) %>">Edit</a>
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Delete">
                <ItemTemplate>
                    <asp:LinkButton ID="lbtnDelete" runat="server" 
                        OnClientClick="return confirm('Sure you want to delete this Payment Type?')" 
                        CommandName="Delete">Delete</asp:LinkButton>
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
</asp:Content>
