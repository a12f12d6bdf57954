<%@ Page Title="Untitled Page" Language="vb" AutoEventWireup="true" MasterPageFile="~/myFinance/Finance.master" CodeBehind="FeSetup.aspx.vb" Inherits="myFinance_Setups_FeSetup" %>
<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="server">
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="server">
</asp:Content>
