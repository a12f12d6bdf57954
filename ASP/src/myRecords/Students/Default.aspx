<%@ Page Language="VB" MasterPageFile="~/myRecords/iRecord.master" AutoEventWireup="true" CodeBehind="Default.aspx.vb" Inherits="myRecords_Students_Default" title="Records: Student Records" %>

<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" Runat="Server">
    <ul class="actions">
        <li><a href="/velveRia/myRecords/Students/Add.aspx">Add</a></li>
        <li><a href="/velveRia/myRecords/Students/Attendance.aspx">Attendance</a></li>
        <li><a href="/velveRia/myRecords/Students/ChangeStatus.aspx">Change Status</a></li>
        <li><a href="/velveRia/myRecords/Students/Del.aspx">Del</a></li>
        <li><a href="/velveRia/myRecords/Students/Edit.aspx">Edit</a></li>
        <li><a href="/velveRia/myRecords/Students/groupStatus.aspx">Group Status</a></li>
        <li><a href="/velveRia/myRecords/Students/Search.aspx">Search</a></li>
    </ul>
</asp:Content>
