<%@ Page Language="VB" MasterPageFile="~/myStudent/iPupil.master" CodeBehind="Default.aspx.vb" Inherits="myStudent_Reports_Default" title="Untitled Page" %>

<asp:Content ID="Content1" ContentPlaceHolderID="headContent" Runat="Server">
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" Runat="Server">
</asp:Content>
