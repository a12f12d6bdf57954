<%@ Page Title="Untitled Page" Language="VB" MasterPageFile="~/iUserLog/iLog.master" AutoEventWireup="true" CodeBehind="unknown.aspx.vb" Inherits="iUserLog_iUsers_unknown" %>

<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" runat="Server">
</asp:Content>
