<%@ Page Title="Administrator: Subjects" Language="VB" MasterPageFile="~/myAdministrator/iAdmin.master" AutoEventWireup="true" CodeBehind="Courses.aspx.vb" Inherits="myAdministrator_Setups_Courses" %>

<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" runat="server">
<br />
    <asp:HiddenField ID="hdnSubjectID" runat="server" />
    <asp:HiddenField ID="hdnSchoolID" runat="server" />
    <table id="adminform">
        <tr>
            <td>Subject ID</td>
            <td>
                <asp:TextBox ID="txtSubjectID" runat="server" Enabled="False"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>Subject</td>
            <td>
                <asp:TextBox ID="txtSubject" runat="server"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td colspan="2" align="center">
                <asp:Button ID="btnSave" runat="server" Text="Submit" CssClass="button" 
            onclick="btnSave_Click" />
                <input type="button" value="Cancel" onclick="self.location='Default.aspx'" class="button"/>
            </td>
        </tr>
    </table>
    <hr />
    <asp:GridView ID="grdSubjects" runat="server" AutoGenerateColumns="False" 
        DataKeyNames="CourseID" onrowcreated="grd_OnRow">
        <Columns>
            <asp:BoundField HeaderText="Subject ID" DataField="CourseID" />
            <asp:BoundField HeaderText="Subject" DataField="CourseName" />
            <asp:TemplateField HeaderText="Edit">
                <ItemTemplate>
                    <a href="Courses.aspx?CourseID=<%# Convert.ToString(Eval("CourseID")) %>">
                    <img src="../../images/pencil-icon.gif" alt="Edit" />
                     </a>
                     </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
</asp:Content>
