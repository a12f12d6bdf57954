<%@ Page Language="VB" MasterPageFile="~/myLibrary/Lib.master" Debug="true" CodeBehind="MediaType.aspx.vb" Inherits="myLibrary_Setups_MediaType" Title="Untitled Page" %>


<asp:Content ID="Content1" ContentPlaceHolderID="headContent" Runat="Server">
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" Runat="Server">
    <table class="newadmin">
        <tr>
            <td colspan="2">
                Media Types
                <asp:Label ID="tMessage" runat="server" Visible="False"></asp:Label>
                <asp:HiddenField ID="hdnMedia" runat="server" />
            </td>
        </tr>
        <tr>
            <td>Media ID:</td>
            <td>
                <asp:TextBox ID="txtMediaID" runat="server"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>Description:</td>
            <td>
                <asp:TextBox ID="txtDesc" runat="server"></asp:TextBox>
                <asp:RequiredFieldValidator ID="reqDesc" runat="server" 
                    ErrorMessage="Description expected" ControlToValidate="txtDesc" 
                    SetFocusOnError="True" ValidationGroup="MType">*</asp:RequiredFieldValidator>
            </td>
        </tr>
        <tr>
            <td>Default Flag:</td>
            <td>
                <asp:CheckBox ID="chkDefault" runat="server" Checked="False" />
            </td>
        </tr>
        <tr align="right">
            <td colspan="2">
                <asp:Button ID="btnSave" runat="server" Text="Save" OnClick="btnSave_Click" 
                    ValidationGroup="MType" CssClass="button" />
                <input type="reset" onclick="self.location='MediaType.aspx'" value="Cancel" class="button" />
            </td>
        </tr>
    </table>
    <asp:GridView ID="MediaList" runat="server" AutoGenerateColumns="False" 
        SkinID="gvlibData" DataKeyNames="MediaID" CellPadding="4" 
        onrowdeleting="DeleteType" onrowediting="EditType">
        <Columns>
            <asp:BoundField DataField="MediaID" HeaderText="Media ID">
            </asp:BoundField>
            <asp:BoundField DataField="Description" HeaderText="Description">
            </asp:BoundField>
            <asp:BoundField DataField="Defaultflg" HeaderText="Default">
            </asp:BoundField>
            <asp:TemplateField HeaderText="Edit">
                <ItemTemplate>
                    <asp:LinkButton ID="LinkButton2" runat="server" CommandName="Edit" CausesValidation="false"><asp:Image ImageUrl="~/Images/pencil-icon.gif" Id="ImgEdit" runat="server" /></asp:LinkButton>
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Delete">
                <ItemTemplate>
                    <asp:LinkButton ID="LinkButton1" runat="server" CommandName="Delete" OnClientClick="return confirm('Are you certain you want to delete this Material Type?\nDelete will not be possible if the Material Type has a Bibliography!');" 
                        CausesValidation="false"><asp:Image ImageUrl="~/Images/delete-icon.gif" 
                        Id="ImgDelete" runat="server" /></asp:LinkButton>
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
    <br />
</asp:Content>
