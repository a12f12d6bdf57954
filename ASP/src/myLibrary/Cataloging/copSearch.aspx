<%@ Page Title="Untitled Page" Language="VB" MasterPageFile="~/myLibrary/Lib.master" AutoEventWireup="true" CodeBehind="copSearch.aspx.vb" Inherits="myLibrary_Cataloging_copSearch" %>

<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="server">
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="server">
    <table class="newadmin">
        <tr>
            <th colspan="2">Search Copy</th>
        </tr>
        <tr>
            <td>Barcode Starts With</td>
            <td>
                <asp:TextBox ID="txtBarCode" runat="server"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>Format</td>
            <td>
                <asp:DropDownList ID="dopFormat" runat="server">
                    <asp:ListItem Text="HTML" Value="html"></asp:ListItem>
                    <asp:ListItem Text="PDF" Value="pdf"></asp:ListItem>
                </asp:DropDownList>
            </td>
        </tr>
        <tr>
            <td colspan="2" align="center">
                <asp:Button ID="btnSumit" runat="server" Text="Submit" OnClick="btnSumit_Click" />
            </td>
        </tr>
    </table>
    <hr />
    <asp:GridView ID="grdCopySearch" SkinID="gvlibData" runat="server" AutoGenerateColumns="false" DataKeyNames="CopyID,BibID" CellPadding="4" EmptyDataText="No Results found">
        <Columns>
            <asp:BoundField DataField="BarcodeNm" HeaderText="Barcode Number" />
            <asp:BoundField DataField="CallNumber" HeaderText="Call Number" />
            <asp:BoundField DataField="Author" HeaderText="Author" />
            <asp:BoundField DataField="Title" HeaderText="Title" />
            <asp:BoundField DataField="Description" HeaderText="Collection" />
        </Columns>
    </asp:GridView>
</asp:Content>
