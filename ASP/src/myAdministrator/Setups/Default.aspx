<%@ Page Language="vb" MasterPageFile="~/myAdministrator/iAdmin.master" Title="Administrator: Setups" CodeBehind="Default.aspx.vb" Inherits="myAdministrator_Setups_Default" %>

<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" runat="server">
    <table class="adminlist">
        <thead>
            <tr>
                <th colspan="6">Setups: &nbsp;&nbsp;
                    <asp:LinkButton ID="LinkButton1" runat="server" PostBackUrl="~/myAdministrator/Setups/AutoAssignSubj.aspx" OnClientClick="return confirm('Are Yuo Sure To Overwrite The Subjects')" >Auto Assign Teacher Subjects</asp:LinkButton>
                </th>
            </tr>
        </thead>
        <tfoot>
            <tr><td colspan="6">&nbsp;</td></tr>
        </tfoot>
        <tbody>
            <tr>
                <td valign="top">
                    <a href="Classrooms.aspx">
                        <img src="/velveRia/images/myadmin/classroom.gif" alt="Grading Obtained" width="130" height="130" />
                        <br /><span>Classrooms Setup</span>
                    </a>
                </td>
                 <td valign="top">
                    <a href="AutoAssignSubj.aspx">
                        <img src="/velveRia/images/myadmin/classroom.gif" alt="Grading Obtained" width="130" height="130" />
                        <br /><span>Auto Assign Subjects for Teachers</span>
                    </a>
                </td>
            </tr>
        </tbody>
    </table>
    <p><br /></p>
</asp:Content>
