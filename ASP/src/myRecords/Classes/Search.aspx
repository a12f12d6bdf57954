<%@ Page Title="Records: Student Search" Language="VB" MasterPageFile="~/myRecords/iRecord.master" AutoEventWireup="true" CodeBehind="Search.aspx.vb" Inherits="myRecords_Classes_Search" %>

<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" Runat="Server">
<script src="../../Scripts/Scripts.js" type="text/javascript"></script>
<div>
<table>
<tr>
<td rowspan="4">
<asp:GridView ID="grdStudents" runat="server" AutoGenerateColumns="False" DataKeyNames="StudentID" AllowPaging="True" OnPageIndexChanging="grdStudents_PageIndexChanging">
<Columns>
<asp:TemplateField HeaderText="No">
<ItemTemplate><%# Container.DataItemIndex + 1 %></ItemTemplate>
</asp:TemplateField>
<asp:BoundField HeaderText="Student ID" DataField="StudentID" />
<asp:BoundField HeaderText="Student Name" DataField="Surname" />
<asp:BoundField HeaderText="Firstname" DataField="FirstName" />
<asp:BoundField HeaderText="Othernames" DataField="OtherName" />
<asp:BoundField HeaderText="Gender" DataField="Gender" />
<asp:TemplateField>
<ItemTemplate>
 <a href="javascript:returnLookup('aspnetForm','ctl00_mainContent_txtStudentID','<%# Eval("StudentID") %>')">
 Select
 </a>
 </ItemTemplate>
</asp:TemplateField>
</Columns>
</asp:GridView>
</td>
</tr>
</table>
</div>
</asp:Content>
