<%@ Page Title="myRecords: Edit Student" Language="VB" MasterPageFile="~/myRecords/iRecord.master"
    AutoEventWireup="true" CodeBehind="Edit.aspx.vb" Inherits="myRecords_Students_Edit" %>

<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" runat="server">
    <script src="../../Scripts/Scripts.js" type="text/javascript"></script>
    <asp:Panel ID="pnlError" runat="server" Visible="false">
    <dl id="system-message">
        <dt class="error">Error</dt>
            <dd class="error message fade">
	            <ul>
                    <asp:Label ID="lblError" runat="server" EnableViewState="false" />
	            </ul>
            </dd>
    </dl>
    </asp:Panel>
    <table class="admintable">
        <tr>
            <td>Student ID:</td>
            <td colspan="4">
                <asp:TextBox ID="txtStudentID" runat="server" />
                <a href="javascript:popSecondaryLarge('/velveRia/myRecords/Students/Search.aspx?lookup=Y')">Search</a>
            </td>
            <td>
                <asp:Button ID="btnEdit" runat="server" Text="Edit" CssClass="button" OnClick="btnEdit_Click" />
                <input id="btCancel" type="button" value="Cancel" class="button" onclick="self.location='Default.aspx'" />
            </td>
        </tr>
    </table>
</asp:Content>
