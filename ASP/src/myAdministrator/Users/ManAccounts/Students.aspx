<%@ Page Title="Untitled Page" Language="VB" MasterPageFile="~/myAdministrator/iAdmin.master" AutoEventWireup="true" CodeBehind="Students.aspx.vb" Inherits="myAdministrator_Users_ManAccounts_Students" %>

<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="Server">
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="Server">
</asp:Content>
