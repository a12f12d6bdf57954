<%@ Page Title="myRecords: Search Student" Language="VB" MasterPageFile="~/myRecords/iRecord.master"
    AutoEventWireup="true" CodeBehind="Search.aspx.vb" Inherits="myRecords_Students_Search" %>

<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" runat="server">
    <script src="../../Scripts/Scripts.js" type="text/javascript"></script>
    <table class="admintable">
        <tr>
            <td>Student ID:</td>
            <td><asp:TextBox ID="txtStudentID" runat="server" /></td>
        </tr>
        <tr>
            <td>Surname:</td>
            <td><asp:TextBox ID="txtLastName" runat="server" /></td>
        </tr>
        <tr>
            <td>First Name:</td>
            <td><asp:TextBox ID="txtFirstName" runat="server" /></td>
        </tr>
        <tr>
            <td>Other Name:</td>
            <td><asp:TextBox ID="txtOtherName" runat="server" /></td>
        </tr>
        <tr>
            <td>Sex:</td>
            <td>
                <asp:DropDownList runat="server" ID="dopSex">
                    <asp:ListItem Text="Choose" />
                    <asp:ListItem Text="Female" Value="Female" />
                    <asp:ListItem Text="Male" Value="Male" />
                </asp:DropDownList>
            </td>
        </tr>
        
        <tr>
            <td colspan="2" align="center">
                <asp:Button ID="btnFind" runat="server" Text="Find" OnClick="btnFind_Click" />
            </td>
        </tr>
        <tr>
            <td colspan="3">&nbsp;&nbsp;</td>
        </tr>
    </table>
    <br /><br />
    <asp:GridView ID="grdStudents" runat="server" SkinID="gvData" AllowPaging="true" AutoGenerateColumns="false" 
        DataKeyNames="StudentID" PageSize="20" OnPageIndexChanging="grdStudents_OnPage" OnRowCreated="grd_OnRow">
        <Columns>
            <asp:TemplateField HeaderText="No.">
                <ItemTemplate>
                    <%# Convert.ToString(Container.DataItemIndex + 1) %>
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField HeaderText="Student ID" DataField="StudentID" />
            <asp:BoundField HeaderText="Surname" DataField="Surname" />
            <asp:BoundField HeaderText="First Name" DataField="FirstName" />
            <asp:BoundField HeaderText="Other Name" DataField="OtherName" />
            <asp:TemplateField HeaderText="Demography">
                <ItemTemplate>
                    <a href="javascript:returnLookup('aspnetForm','ctl00_mainContent_txtStudentID','<%# Uri.EscapeDataString(HttpUtility.JavaScriptStringEncode(Convert.ToString(Eval("StudentID")))) %>')">
                    Select</a>
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
</asp:Content>
