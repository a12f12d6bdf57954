<%@ Page Title="Untitled Page" Language="VB" MasterPageFile="~/myLibrary/Lib.master" AutoEventWireup="true" CodeBehind="SearchBib.aspx.vb" Inherits="myLibrary_Cataloging_SearchBib" %>

<%@ MasterType VirtualPath="~/myLibrary/Lib.master" %>
<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="server">
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="server">
    <table>
        <tr>
            <th colspan="3">Search Bibliography By Search Phrase</th>
        </tr>
        <tr>
            <td>
                <asp:DropDownList ID="dopSearchBy" runat="server">
                    <asp:ListItem Text="Title" Selected="True" Value="0"></asp:ListItem>
                    <asp:ListItem Text="Author" Value="1"></asp:ListItem>
                    <asp:ListItem Text="Subject" Value="2"></asp:ListItem>
                </asp:DropDownList>
            </td>
            <td>
                <asp:TextBox ID="txtSearchText" runat="server" Width="309px"></asp:TextBox>
            </td>
            <td>
                <asp:Button ID="btnSearchPh" runat="server" Text="Search" OnClick="btnSearchPh_Click" />
            </td>
        </tr>
    </table>
    <p>&nbsp;</p>
    <asp:GridView ID="grdBibs" SkinID="gvLibData" runat="server" AutoGenerateColumns="false" DataKeyNames="BibID">
        <Columns>
            <asp:TemplateField HeaderText="No.">
                <ItemTemplate>
                    <%#Convert.ToString((Container.DataItemIndex + 1), System.Globalization.CultureInfo.CurrentCulture)%>
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Title">
                <ItemTemplate>
                    <a href="ViewBib.aspx?BibID=<%#Convert.ToString(Eval("BibID"), System.Globalization.CultureInfo.CurrentCulture)%>">
                        <asp:Label ID="Label1" runat="server" Text='<%# Bind("Title") %>'></asp:Label>
                    </a>
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField HeaderText="Author" DataField="Author" />
            <asp:BoundField HeaderText="Topic" DataField="Topic" />
        </Columns>
    </asp:GridView>
</asp:Content>
