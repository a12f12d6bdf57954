<%@ Page Language="VB" MasterPageFile="~/iUserLog/iLog.master" AutoEventWireup="true" CodeBehind="test.aspx.vb" Inherits="Controls_test" Title="Untitled Page" %>
<%@ Register Src="StdPass.ascx" TagName="StdPass" TagPrefix="p" %>

<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" runat="server">
    <p:StdPass runat="server" id="p" StudentID="2010002" />
</asp:Content>
