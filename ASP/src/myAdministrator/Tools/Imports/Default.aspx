<%@ Page Title="Untitled Page" Language="VB" MasterPageFile="~/myAdministrator/iAdmin.master" AutoEventWireup="false"
    CodeBehind="Default.aspx.vb" Inherits="myAdministrator_Tools_Imports_Default" %>

<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="Server">
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="Server">
    <h3>
        PLEASE MAKE A BACKUP BEFORE PROCEEDING WITH DATA IMPORTS
    </h3>
    <p style="color: orange; font-weight: bold; text-align: justify;">
        Importing data this way, without proper care is dangerous. Proceed only if you know
        what you are going to do. Backup your data in case you mess it up!
    </p>
    <ul class="actions">
        <li><a href="Students.aspx">Import Students Data</a></li>
        <li><a href="Guard.aspx">Import Guardian Data</a></li>
        <li><a href="Class.aspx">Import Class Enrollment Data</a></li>
        <li><a href="DormEnrollment.aspx">Import Dorm Enrollment Data</a></li>
    </ul>
</asp:Content>
