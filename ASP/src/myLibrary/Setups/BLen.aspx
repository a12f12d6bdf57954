<%@ Page Language="VB" MasterPageFile="~/myLibrary/Lib.master" Debug="true" CodeBehind="BLen.aspx.vb" Inherits="myLibrary_Setups_BLen" Title="Untitled Page" %>


<asp:Content ID="Content1" ContentPlaceHolderID="headContent" Runat="Server">
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" Runat="Server">
    <table class="newadmin">
        <tr>
            <th colspan="2">Set Barcode Generation Length</th>
        </tr>
        <tr>
            <td>Length</td>
            <td>
                <asp:TextBox ID="txtLength" runat="server"></asp:TextBox>
                
            </td>
        </tr>
        <tr>
            <td align="right" colspan="2">
                <asp:Button ID="btnSave" runat="server" Text="Save" OnClick="btnSave_Click" CssClass="button" />
                <input type="button" onclick="self.location='Default.aspx'" value="Cancel" class="button" />
            </td>
        </tr>
    </table>
</asp:Content>
