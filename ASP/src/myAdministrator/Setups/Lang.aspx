<%@ Page Title="Administrator: Languages" Language="VB" MasterPageFile="~/myAdministrator/iAdmin.master" AutoEventWireup="true" Inherits="myAdministrator_Setups_Lang" Codebehind="Lang.aspx.vb" %>
<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" Runat="Server">
    <asp:HiddenField ID="hdnLangID" runat="server" />
    <table class="adminlist">
        <thead>
            <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" Text="Spoken Languages Setup"></asp:Label></th></tr>
            <tr><td colspan="2"><asp:Label ID="lblinform" runat="server" Text="Columns marked (*) are Required" 
></asp:Label></td></tr>
        </thead>
        <tbody>
            <tr>
                <td><asp:Label ID="lbTitle" runat="server" Text="Language" 
></asp:Label></td>
                <td>
                    <asp:TextBox ID="txtLanguage" runat="server"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td colspan="2">&nbsp;</td>
            </tr>
        </tbody>
        <tfoot>
            <tr>
                <td colspan="2">
                    <asp:Button ID="btnSave" CssClass="button" runat="server" Text="Save" 
                        onclick="btnSave_Click" />
                    <input type="button" value="Cancel" onclick="self.location='default.aspx'" class="button" />
                </td>
            </tr>
        </tfoot>
    </table>
    
    <p>&nbsp;</p>
    <asp:GridView ID="grdLanguages" runat="server" AutoGenerateColumns="False" 
        DataKeyNames="LanguageID" onrowdeleting="grdLanguages_RowDeleting" 
        onrowcreated="grd_OnRow">
        <Columns>
            <asp:BoundField HeaderText="Language" DataField="LanguageProperty" 
 />
            <asp:TemplateField HeaderText="Edit">
                <ItemTemplate>
                    <a href="Lang.aspx?LangID=<%# Convert.ToString(Eval("LanguageID")) %>">
                       <img src="/velveRia/images/pencil-icon.gif" alt="Edit" />
                    </a>
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Delete">
                <ItemTemplate>
                    <asp:LinkButton ID="lbtnDelete" runat="server" 
                        OnClientClick="return confirm('Sure you want to delete this Language?')" 
                        CommandName="Delete">
                     <img src="/velveRia/images/delete-icon.gif" alt="Delete" />
                    </asp:LinkButton>
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
</asp:Content>
