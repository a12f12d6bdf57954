<%@ Page Language="VB" MasterPageFile="~/myRecords/iRecord.master" AutoEventWireup="true" CodeFile="Default.aspx.vb" Inherits="myRecords_Students_Default" title="Records: Student Records" %>

<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" Runat="Server">
</asp:Content>
