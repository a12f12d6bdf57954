<%@ Page Title="" Language="VB" MasterPageFile="~/myLibrary/Lib.master" AutoEventWireup="true" CodeBehind="Default.aspx.vb" Inherits="myLibrary_Default" %>
<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="Server">
    
</asp:Content>


<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="Server">
    
</asp:Content>
