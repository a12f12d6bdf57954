<%@ Page Title="Untitled Page" Language="VB" MasterPageFile="~/myRecords/iRecord.master" AutoEventWireup="false" CodeBehind="ConfirmedAssessments.aspx.vb" Inherits="myRecords_Classes_ConfirmedAssessments" %>

<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="server">
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="server">
<table class="adminlist">
 <thead>
            <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" Text="Confirmed Assessment for Current Term"></asp:Label></th></tr>
            <tr><td colspan="2"><asp:Label ID="lblinform" runat="server" Text="Note: You can release confirmed assessments to allow teacher to modify"></asp:Label></td></tr>
        </thead>
         <tbody>
        <tr>
<td>Academic Year</td>
<td>
<asp:DropDownList ID="drpCurrentAcademicYear" runat="server" DataTextField="AcademicYear" DataValueField="YearID" AutoPostBack="True" OnSelectedIndexChanged="drpCurrentAcademicYear_SelectedIndexChanged"></asp:DropDownList>
</td>
</tr>
<tr>
<td>Term</td>
<td>
<asp:DropDownList ID="drpCurrentTerm" runat="server" DataTextField="TermName" DataValueField="TermID"></asp:DropDownList>
</td>
</tr> 
 <tr>
                    <td><asp:Label ID="Label2" runat="server" Text="Class:"></asp:Label></td>
                    <td>
                        <asp:DropDownList ID="dopClass" runat="server" AppendDataBoundItems="True" DataTextField="ClassName" DataValueField="ClassID" Width="150px">
                            <asp:ListItem Text="-" Value=""></asp:ListItem>
                        </asp:DropDownList>                                                 
                    </td>
                </tr> 
               
<tr>

<td colspan="2" align="center">
<asp:Button ID="btnContinue" runat="server" Text="View" CssClass="button" ValidationGroup="Validator" OnClick="btnContinue_Click" />
<input type="button" value="Back" onclick="self.location='AssessmentMain.aspx'" class="button" />
</td>
</tr>
        </tbody>
        </table>
<asp:GridView ID="grd" runat="server" AutoGenerateColumns="False" DataKeyNames="ClassID,TermID,SubjectID" AllowPaging="True" PageSize="25" OnRowDeleting="grd_Delete" OnPageIndexChanging="grd_PageIndexChanging">
    <Columns>
        <asp:BoundField HeaderText="Class" DataField="ClassName" />
        <asp:BoundField HeaderText="Subject" DataField="SubjectName" />
        <asp:TemplateField HeaderText="Teacher Name">
            <ItemTemplate>
            <%# VelveRia.Classes.Utilities.FieldNames.TeacherName(Eval("Teacher_ID")) %>
        </ItemTemplate>
        </asp:TemplateField>
        <asp:TemplateField HeaderText="Release">
            <ItemTemplate>
        <asp:LinkButton ID="lbtnDelete" runat="server" OnClientClick="return confirm('Sure you want to release this confirmed assessment?')" CommandName="Delete">
         <img src="/velveRia/images/delete-icon.gif" alt="Release" />
        </asp:LinkButton>
    </ItemTemplate>
        </asp:TemplateField>
    </Columns>
</asp:GridView>
</asp:Content>
