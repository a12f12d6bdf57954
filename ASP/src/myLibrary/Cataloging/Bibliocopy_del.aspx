<%@ Page Language="VB" MasterPageFile="~/myLibrary/Lib.master" AutoEventWireup="true" Title="Untitled Page"
     CodeBehind="Bibliocopy_del.aspx.vb" Inherits="myLibrary_Cataloging_Bibliocopy_del" %>
<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="Server">
</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="Server">
    <asp:HiddenField ID="hdnBibID" runat="server" />
    <asp:HiddenField ID="hdnBarcodeNm" runat="server" />
    <asp:Label ID="lblMess" runat="server"></asp:Label>
    <asp:Panel ID="pnlButtons" runat="server" Visible="False">
        <table>
            <tr>
                <td>
                    <asp:Button ID="btnYes" runat="server" Text="Yes" OnClick="btnYes_Click" />
                </td>
                <td>
                    <asp:Button ID="btnCancel" runat="server" Text="Cancel" OnClick="btnCancel_Click" />
                </td>
            </tr>
        </table>
    </asp:Panel>
</asp:Content>
