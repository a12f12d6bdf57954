<%@ Page Title="Untitled Page" Language="VB" MasterPageFile="~/myFinance/Finance.master" AutoEventWireup="false"
    CodeBehind="Default.aspx.vb" Inherits="myFinance_Expenses_Default" Culture="auto"
    meta:resourcekey="Page" UICulture="auto" %>

<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" runat="Server">
    <p>
        Daily - Expenses Summary</p>
</asp:Content>
