<%@ Page Language="VB" AutoEventWireup="true" CodeBehind="SyncMember.aspx.vb" Inherits="myLibrary_Circulation_SyncMember"
    MasterPageFile="~/myLibrary/Lib.master" Title="Untitled Page" %>
<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="Server">
</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="Server">
    <table class="newadmin">
        <tr>
            <th>Synchronize Student Members!</th>
        </tr>
        <tr>
            <td>
                <asp:Button ID="btnSyncStudents" runat="server" Text="Student Members" OnClick="btnSyncStudents_Click" />
            </td>
        </tr>
        <tr>
            <th>Synchronize Lecturer Members!</th>
        </tr>
        <tr>
            <td>
                <asp:Button ID="btnSyncLecturers" runat="server" Text="Faculty Members" OnClick="btnSyncLecturers_Click" />
            </td>
        </tr>
    </table>
</asp:Content>
