<%@ Page Title="" Language="VB" MasterPageFile="~/myLibrary/Lib.master" AutoEventWireup="true" CodeBehind="Default.aspx.vb" Inherits="myLibrary_Default" %>
<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="Server">
    
</asp:Content>


<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="Server">
    <ul class="actions">
        <li><a href="/velveRia/myLibrary/Cataloging/Default.aspx">Cataloging</a></li>
        <li><a href="/velveRia/myLibrary/Circulation/Default.aspx">Circulation</a></li>
        <li><a href="/velveRia/myLibrary/Reports/Default.aspx">Reports</a></li>
        <li><a href="/velveRia/myLibrary/Setups/Default.aspx">Setups</a></li>
        <li><a href="/velveRia/myLibrary/Users/Default.aspx">Users</a></li>
    </ul>
</asp:Content>
