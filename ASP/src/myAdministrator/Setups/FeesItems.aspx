<%@ Page Language="VB" MasterPageFile="~/myAdministrator/iAdmin.master" AutoEventWireup="true"
    CodeBehind="FeesItems.aspx.vb" Inherits="myAdministrator_Setups_FeesItems" Title="Untitled Page" %>

<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="server">
    <asp:ScriptManager ID="ScriptManager1" runat="server">
    </asp:ScriptManager>
    <asp:HiddenField ID="hdnID" runat="server" />
</asp:Content>
<asp:Content ContentPlaceHolderID="mainContent" ID="Content2" runat="server">
    <table class="adminlist">
        <thead>
            <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" Text="Fees Items Setup"></asp:Label></th></tr>            
            <tr><td colspan="2"><asp:Label ID="lblinform" runat="server" Text="Columns marked (*) are Required"></asp:Label></td></tr>
        </thead>
        <tbody>
            <tr>
                <td><asp:Label ID="lblItem" runat="server" Text="Item Name"></asp:Label></td>
                <td>
                    <asp:TextBox ID="txtItemName" runat="server"></asp:TextBox>                    
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator2" runat="server" ControlToValidate="txtItemName"
                        ErrorMessage="Required" ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                </td>
            </tr>
            <tr>
                <td><asp:Label ID="lblDescr" runat="server" Text="Description"></asp:Label></td>
                <td>
                    <asp:TextBox ID="txtDescr" runat="server"></asp:TextBox>                    
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator3" runat="server" ControlToValidate="txtDescr"
                        ErrorMessage="Required" ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                            <td>
                            <asp:Button ID="btnSave" runat="server" Text="Save" CssClass="button" 
                                    ValidationGroup="Validator" onclick="btnSave_Click" />
                    <input type="button" value="Cancel" onclick="self.location='default.aspx'" class="button" />
                </td>
            </tr>
        </tfoot>
    </table>
    <p>&nbsp;</p>
    <asp:GridView ID="grd" runat="server" AutoGenerateColumns="False" DataKeyNames="FeesItemID"
        OnRowDeleting="grd_Delete" OnRowCreated="grd_OnRow">
        <Columns>
            <asp:BoundField DataField="ItemName" HeaderText="Item Name" />
            <asp:BoundField DataField="Descr" HeaderText="Description" />
            <asp:TemplateField HeaderText="Edit">
                <ItemTemplate>
                <a href="FeesItems.aspx?sID=<%# Convert.ToString(Eval("SchoolID"))%>&ID=<%# Convert.ToString(Eval("FeesItemID"))%>">
                <img src="/velveRia/images/pencil-icon.gif" alt="Edit" />
                </a>
              </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Delete">
                <ItemTemplate>
                    <asp:LinkButton ID="lbtnDelete" runat="server" OnClientClick="return confirm('Sure you want to delete this?')"
                        CommandName="Delete">
                     <img src="/velveRia/images/delete-icon.gif" alt="Delete" />
                    </asp:LinkButton>
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
</asp:Content>
