<%@ Page Language="vb" AutoEventWireup="true" CodeBehind="Dorm.aspx.vb" Inherits="myAdministrator_Setups_Dorm" MasterPageFile="~/myAdministrator/iAdmin.master" Title="Administrator: Dormitories" Debug="true"%>
<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" runat="server">
<asp:HiddenField ID="hdnID" runat="server" />
<table class="adminlist">
        <thead>
            <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" 
                    Text="Dormitories Setup"></asp:Label></th></tr>
            <tr><td colspan="2"><asp:Label ID="lblinform" runat="server" 
                    Text="Columns marked (*) are Required"></asp:Label></td></tr>
        </thead>
        <tbody>
            <tr>
                <td><asp:Label ID="lbTitle" runat="server" Text="Dormitory" 
></asp:Label>*</td>
                <td>
                    <asp:TextBox ID="txtDorm" runat="server" Width="200px" 
></asp:TextBox>
                    <asp:RequiredFieldValidator ID="reqDorm" runat="server" ErrorMessage="Dormitory Required" ControlToValidate="txtDorm" ValidationGroup="Validater" 
>*</asp:RequiredFieldValidator>
                </td>
            </tr>
            <tr>
                <td><asp:Label ID="lblHm" runat="server" Text="House Master" 
></asp:Label></td>
                <td>
                    <asp:TextBox ID="txtHouseMaster" runat="server" Width="200px" 
></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td>Acronym <em>For ID Generation</em>:</td>
                <td>
                    <asp:TextBox ID="txtIDForm" runat="server"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td colspan="2">&nbsp;</td>
            </tr>
        </tbody>
        <tfoot>
            <tr>
                <td colspan="2">
                    <asp:Button ID="btnSave" runat="server" Text="Save" CssClass="button" 
                        ValidationGroup="Validater" OnClick="btnSave_Click" />
                    <input type="button" value="Cancel" onclick="self.location='default.aspx'" class="button" />
                </td>
            </tr>
        </tfoot>
    </table>
    <p>&nbsp;</p>
    <asp:GridView ID="grd" runat="server" AutoGenerateColumns="false" 
        DataKeyNames="DormID" onrowdeleting="grd_Delete" 
        onrowcreated="grd_OnRow">
        <Columns>
            <asp:BoundField HeaderText="Dormitory" DataField="DormitoryProperty" 
 />
            <asp:BoundField HeaderText="House Master" DataField="HouseMaster" 
 />
            <asp:BoundField DataField="IDFormat" HeaderText="ID Form" 
 />
            <asp:TemplateField HeaderText="Edit">
                <ItemTemplate>
                    <a href="Dorm.aspx?DormID=<%#Eval("DormID")%>">
                    <img src="/velveRia/images/pencil-icon.gif" alt="Edit" />
                    </a>
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Delete">
                <ItemTemplate>
                    <asp:LinkButton ID="lbtnDelete" runat="server" 
                        OnClientClick="return confirm('Sure you want to delete this?')" 
                        CommandName="Delete">
                     <img src="/velveRia/images/delete-icon.gif" alt="Delete" />
                    </asp:LinkButton>
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
</asp:Content>
