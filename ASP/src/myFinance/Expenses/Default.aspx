<%@ Page Title="Untitled Page" Language="VB" MasterPageFile="~/myFinance/Finance.master" AutoEventWireup="true"
    CodeBehind="Default.aspx.vb" Inherits="myFinance_Expenses_Default" Culture="auto"
 UICulture="auto" %>

<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" runat="Server">
    <p>
        Daily - Expenses Summary</p>
</asp:Content>
