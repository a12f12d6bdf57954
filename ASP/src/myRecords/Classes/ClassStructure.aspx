<%@ Page Language="VB" MasterPageFile="~/myRecords/iRecord.master" AutoEventWireup="true" Title="Untitled Page"
     CodeBehind="ClassStructure.aspx.vb" Inherits="myRecords_Classes.ClassStructure" %>
<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="Server">
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="Server">
</asp:Content>
