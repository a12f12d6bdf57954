<%@ Page Language="vb" AutoEventWireup="false" CodeBehind="Dorm.aspx.vb" Inherits="myAdministrator_Setups_Dorm" MasterPageFile="~/myAdministrator/iAdmin.master" Title="Administrator: Dormitories" Debug="true"%>
<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" runat="server">
<asp:HiddenField ID="hdnID" runat="server" />
<table class="adminlist">
        <thead>
            <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" 
                    Text="Dormitories Setup" meta:resourcekey="lbTableResource1"></asp:Label></th></tr>
            <tr><td colspan="2"><asp:Label ID="lblinform" runat="server" 
                    Text="Columns marked (*) are Required" meta:resourcekey="lblinformResource1"></asp:Label></td></tr>
        </thead>
        <tbody>
            <tr>
                <td><asp:Label ID="lbTitle" runat="server" Text="Dormitory" 
                        meta:resourcekey="lbTitleResource1"></asp:Label>*</td>
                <td>
                    <asp:TextBox ID="txtDorm" runat="server" Width="200px" 
                        meta:resourcekey="txtDormResource1"></asp:TextBox>
                    <asp:RequiredFieldValidator ID="reqDorm" runat="server" ErrorMessage="Dormitory Required" ControlToValidate="txtDorm" ValidationGroup="Validater" 
                        meta:resourcekey="reqDormResource1">*</asp:RequiredFieldValidator>
                </td>
            </tr>
            <tr>
                <td><asp:Label ID="lblHm" runat="server" Text="House Master" 
                        meta:resourcekey="lblHmResource1"></asp:Label></td>
                <td>
                    <asp:TextBox ID="txtHouseMaster" runat="server" Width="200px" 
                        meta:resourcekey="txtHouseMasterResource1"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td>Acronym <em>For ID Generation</em>:</td>
                <td>
                    <asp:TextBox ID="txtIDForm" runat="server" meta:resourcekey="txtIDFormResource1"></asp:TextBox>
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
                        ValidationGroup="Validater" OnClick="btnSave_Click" meta:resourcekey="btnSaveResource1" />
                    <input type="button" value="Cancel" onclick="self.location='default.aspx'" class="button" />
                </td>
            </tr>
        </tfoot>
    </table>
    <p>&nbsp;</p>
    <asp:GridView ID="grd" runat="server" AutoGenerateColumns="false" 
        DataKeyNames="DormID" onrowdeleting="grd_Delete" 
        onrowcreated="grd_OnRow" meta:resourcekey="grdResource1">
        <Columns>
            <asp:BoundField HeaderText="Dormitory" DataField="DormitoryProperty" 
                meta:resourcekey="BoundFieldResource1" />
            <asp:BoundField HeaderText="House Master" DataField="HouseMaster" 
                meta:resourcekey="BoundFieldResource2" />
            <asp:BoundField DataField="IDFormat" HeaderText="ID Form" 
                meta:resourcekey="BoundFieldResource3" />
            <asp:TemplateField HeaderText="Edit" meta:resourcekey="TemplateFieldResource1">
                <ItemTemplate>
                    <a href="Dorm.aspx?DormID=<%#Eval("DormID")%>">
                    <img src="/velveRia/images/pencil-icon.gif" alt="Edit" />
                    </a>
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Delete" meta:resourcekey="TemplateFieldResource2">
                <ItemTemplate>
                    <asp:LinkButton ID="lbtnDelete" runat="server" 
                        OnClientClick="return confirm('Sure you want to delete this?')" 
                        CommandName="Delete" meta:resourcekey="lbtnDeleteResource1">
                     <img src="/velveRia/images/delete-icon.gif" alt="Delete" />
                    </asp:LinkButton>
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
</asp:Content>
