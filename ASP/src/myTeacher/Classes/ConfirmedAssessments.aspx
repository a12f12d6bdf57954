<%@ Page Title="Untitled Page" Language="VB" AutoEventWireup="true" MasterPageFile="~/myTeacher/iTeacher.master" CodeBehind="ConfirmedAssessments.aspx.vb" Inherits="myTeacher_Classes_ConfirmedAssessments" EnableEventValidation="true" %>

<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="Server">
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="Server">
<table class="adminlist">
 <thead>
            <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" Text="My Confirmed Assessments"></asp:Label></th></tr>
            <tr><td colspan="2"><asp:Label ID="lblinform" runat="server" Text="Note: You can only modify released confirmed assessments"></asp:Label></td></tr>
        </thead>
        <tbody>
        <tr>
<td>Academic Year</td>
<td>
<asp:DropDownList id="drpCurrentAcademicYear" DataTextField="AcademicYear" DataValueField="YearID"
Runat="server" AutoPostBack="True" OnSelectedIndexChanged="drpCurrentAcademicYear_SelectedIndexChanged"></asp:DropDownList>
</td>
</tr>
<tr>
<td>Term</td>
<td>
<asp:DropDownList id="drpCurrentTerm" DataTextField="TermName" DataValueField="TermID"
Runat="server"></asp:DropDownList>
</td>
</tr> 
<tr>

<td colspan="2" align="center">
<asp:Button id="btnContinue" runat="server" OnClick="btnContinue_Click" CssClass="button" Text="View" ValidationGroup="Validator"></asp:Button>
<input type="button" value="Back" onclick="self.location='AssessmentMain.aspx'" class="button" />
</td>
</tr>
        </tbody>
        </table>
<asp:GridView ID="grd" runat="server" AutoGenerateColumns="False" 
        DataKeyNames="ClassID,TermID,SubjectID" AllowPaging="true" PageSize="25" 
        onrowdeleting="grd_Delete" onpageindexchanging="grd_PageIndexChanging">
        <Columns>
            <asp:BoundField HeaderText="Class" DataField="ClassName"/>
            <asp:BoundField HeaderText="Subject" DataField="SubjectName"/>
            <asp:BoundField HeaderText="Teacher ID" DataField="Teacher_ID"/>
            <asp:BoundField HeaderText="Teacher Name" DataField="TeacherName"/>
          </Columns>
        </asp:GridView>
</asp:Content>
