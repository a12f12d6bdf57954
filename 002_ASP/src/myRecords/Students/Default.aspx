<%@ Page Language="VB" MasterPageFile="~/myRecords/iRecord.master" AutoEventWireup="true" CodeBehind="Default.aspx.vb" Inherits="myRecords_Students_Default" title="Records: Student Records" %>

<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" Runat="Server">
</asp:Content>
