<%@ Page Language="VB" MasterPageFile="~/myRecords/iRecord.master" AutoEventWireup="true" CodeBehind="Del.aspx.vb" Inherits="myRecords_Students_Del" title="Untitled Page" %>

<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="Server">
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" Runat="Server">
    <script src="../../Scripts/Scripts.js" type="text/javascript"></script>
    <asp:Panel ID="pnlError" runat="server" Visible="False">
    <dl id="system-message">
        <dt class="error">Error</dt>
            <dd class="error message fade">
	            <ul>
                    <asp:Label ID="lblError" EnableViewState="False" runat="server"></asp:Label>
	            </ul>
            </dd>
    </dl>
    </asp:Panel>
    <table class="admintable">
        <tr>
            <td>Student ID:</td>
            <td colspan="4">
                <asp:TextBox ID="txtStudentID" runat="server"></asp:TextBox>
                <a href="javascript:popSecondaryLarge('/velveRia/myRecords/Students/Search.aspx?lookup=Y')">Search</a>
                <asp:RequiredFieldValidator ID="reqID" runat="server" 
                    ControlToValidate="txtStudentID" ErrorMessage="Student ID is Required" 
                    SetFocusOnError="True" ValidationGroup="del">*</asp:RequiredFieldValidator>
            </td>
            <td>
                <asp:Button ID="btnDel" runat="server" Text="Delete" CssClass="button" 
                    ValidationGroup="del" OnClick="btnDel_Click" />
                <input id="btCancel" type="button" value="Cancel" class="button" onclick="self.location='Default.aspx'" />
            </td>
        </tr>
    </table>
</asp:Content>
