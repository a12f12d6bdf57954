<%@ Page Language="VB" MasterPageFile="~/myRecords/iRecord.master" AutoEventWireup="true"
    CodeBehind="TeacherAttendance.aspx.vb" Inherits="myRecords_Teacher_TeacherAttendance" Title="My Records: e-Attendance/class" %>

<%@ Register Assembly="BasicFrame.WebControls.BasicDatePicker" Namespace="BasicFrame.WebControls"
    TagPrefix="BDP" %>
<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" runat="Server">
 
    <asp:HiddenField ID="hdnStudentID" runat="server" />
    <asp:HiddenField ID="hdnClassID" runat="server" />
    <div id="results_area">

        <div class="componentheading">
        My Records: Staff Attendance
        </div>
        <table width="100%" border="0" cellpadding="0">
            <tr>
                <td colspan="6" align="center">
                    <font color="red">
                        <asp:Label ID="lbTable" runat="server" Text="Table: Null"></asp:Label>
                        <asp:Label ID="lblinform" runat="server" ForeColor="Red" Font-Bold="True" Visible="False"></asp:Label>
                    </font>
                </td>
            </tr>
            <tr>
                <td width="25%" align="left">
                    Academic Year</td>
                <td width="25%">
                    <asp:DropDownList ID="drpCurrentAcademicYear" Enabled="False" runat="server" Width="95%" DataTextField="AcademicYear" DataValueField="AcademicYear">
                    </asp:DropDownList>
                </td>
                <td width="25%" align="left">
                    Term</td>
                <td width="25%">
                    <asp:DropDownList ID="drpCurrentTerm" Enabled="False" runat="server" Width="95%" DataTextField="TermName" DataValueField="TermID">
                    </asp:DropDownList>
                </td>
            </tr>
            <tr>
                <td width="25%" align="left">
                    <asp:Label ID="lblBeginDate" runat="server" Text="Begin Date"></asp:Label></td>
                <td width="25%">
                    <BDP:BasicDatePicker ID="bdpDate" runat="server" />
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" ControlToValidate="bdpDate"
                        ErrorMessage="*"></asp:RequiredFieldValidator></td>
                <td style="width: 25%; text-align: left" width="25">
                    &nbsp;</td>
                <td style="width: 25%" width="25">
                    <asp:Button ID="btnContinue" runat="server" Text="Continue" CssClass="button" Width="110px" OnClick="btnContinue_Click" />
                </td>
            </tr>
        </table>
        <asp:Panel ID="pnlClassDetails" runat="server" GroupingText="Take Attendance" Width="100%"
            visible="true">
            <div align="center">                
                 <asp:Button ID="btnMarkAll" runat="server" Text="Mark All As Present" Width="200"
                    OnClick="btnMarkAll_Click" CssClass="button" Visible="false" />            
                
                 <asp:Button ID="btnUnmarkAll" runat="server" Text="Mark All As Not Present" 
                     Width="200" OnClick="btnUnmarkAll_Click" CssClass="button" Visible="false" />
                    
                   <asp:GridView ID="grdAttendance" runat="server" AllowPaging="True" AutoGenerateColumns="False"
                    DataKeyNames="AttendanceID,TeacherID,FirstName,LastName,MiddleName" DataMember="DefaultView"
                    EnableModelValidation="True" Width="100%" EnableTheming="False"
                    OnPageIndexChanging="grdAttendance_PageIndexChanging" OnSelectedIndexChanging="grdAttendance_SelectedIndexChanging">
                    <Columns>
                        <asp:TemplateField>
                        <HeaderTemplate>Staff Name</HeaderTemplate>
                        <ItemTemplate>
                        <center><%# Eval("LastName")%> <%# Eval("MiddleName") %> <%# Eval("FirstName") %></center>
                        </ItemTemplate>
                        </asp:TemplateField>
                        <asp:TemplateField>
                        <HeaderTemplate>
                        <center>Present</center>
                        </HeaderTemplate>
                        <ItemTemplate>
                        <center><asp:CheckBox ID="chkPresent" runat="server" Checked='<%# Eval("Present") %>' /></center>
                        </ItemTemplate>
                        </asp:TemplateField>
                    </Columns>
                </asp:GridView>
                           
                <asp:Button ID="btnSubmitAll" runat="server" Text="Submit All" Width="200" OnClick="btnSubmitAll_Click"
                    CssClass="button" Visible="false" />
                
            </div>
        </asp:Panel>
    </div>
</asp:Content>
