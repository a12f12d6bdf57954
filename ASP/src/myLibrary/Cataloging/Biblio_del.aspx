<%@ Page Language="VB" MasterPageFile="~/myLibrary/Lib.master" AutoEventWireup="true" Title="Untitled Page"
     CodeBehind="Biblio_del.aspx.vb" Inherits="myLibrary_Cataloging_Biblio_del" %>
<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="Server">
</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="Server">
    <asp:HiddenField ID="hdnBibID" runat="server" />
    <asp:HiddenField ID="hdnBarcodeNm" runat="server" />
    <asp:Panel ID="pnlMess" runat="server">
        <asp:Label ID="lblMess" runat="server" Visible="False" ></asp:Label>
        <p>
            <asp:HyperLink ID="hypRet" runat="server" Visible="False">Return to Bibliography Information</asp:HyperLink> 
        </p>
        <table>
            <tr>
                <td>
                    <asp:Button ID="btnDel" runat="server" Text="Delete" Visible="False" OnClick="btnDel_Click" />
                </td>
                <td>
                    <asp:Button ID="btnCancel" runat="server" Text="Cancel" Visible="False" OnClick="btnCancel_Click" />
                </td>
            </tr>
        </table>
    </asp:Panel>
</asp:Content>
