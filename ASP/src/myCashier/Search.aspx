<%@ Page Title="myRecords: Search Student" Language="VB" MasterPageFile="~/myCashier/iCash.master" AutoEventWireup="true" CodeBehind="Search.aspx.vb" Inherits="myCashier_Search" %>
<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" Runat="Server">
    <script src="../Scripts/Scripts.js" type="text/javascript"></script>
    <table class="admintable">
        <tr>
            <td>Student ID:</td>
            <td><asp:TextBox id="txtStudentID" runat="server" /></td>
        </tr>
        <tr>
            <td>Surname:</td>
            <td><asp:TextBox id="txtLastName" runat="server" /></td>
        </tr>
        <tr>
            <td>First Name:</td>
            <td><asp:TextBox id="txtFirstName" runat="server" /></td>
        </tr>
        <tr>
            <td>Other Name:</td>
            <td><asp:TextBox id="txtOtherName" runat="server" /></td>
        </tr>
        <tr>
            <td>Sex:</td>
            <td>
                <asp:DropDownList id="dopSex" runat="server">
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
    <asp:GridView ID="grdStudents" runat="server" DataKeyNames="StudentID" AllowPaging="True"
     SkinID="gvData" AutoGenerateColumns="False" 
        PageSize="30" OnRowCreated="grd_OnRow" onpageindexchanging="grdStudents_PageIndexChanging" >
        <Columns>
            <asp:TemplateField HeaderText="No.">
                <ItemTemplate>
                    <%# Convert.ToString(Container.DataItemIndex + 1) %>
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="StudentID" HeaderText="Student ID" />
            <asp:BoundField DataField="Surname" HeaderText="Surname" />
            <asp:BoundField DataField="FirstName" HeaderText="First Name" />
            <asp:BoundField DataField="OtherName" HeaderText="Other Name" />
            <asp:TemplateField HeaderText="Demography">
                <ItemTemplate>
                    <a href="javascript:returnLookup('aspnetForm','ctl00_mainContent_txtStudentID','<%# Eval("StudentID") %>')">
                Select</a>
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
</asp:Content>
