<%@ Page Language="VB" MasterPageFile="~/myRecords/iRecord.master" AutoEventWireup="true" CodeBehind="Default2.aspx.vb" Inherits="myRecords_Classes_Default2" maintainScrollPositionOnPostback="true" title="Records: Class management" %>

<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" Runat="Server">
<script src="../../Scripts/Scripts.js" type="text/javascript"></script>
<div class="componentheading">
Student Class Update
</div>
<asp:HiddenField ID="hdnStudentID" runat="server" />
<asp:HiddenField ID="hdnClassID" runat="server" />
<div>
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
<table>
 <tr>
<td>Student ID</td>
<td>
<asp:TextBox ID="txtStudentID" runat="server"></asp:TextBox><asp:RequiredFieldValidator ID="RequiredFieldValidator2"
                            runat="server" ControlToValidate="txtStudentID" ErrorMessage="Required" ValidationGroup="Validator">*</asp:RequiredFieldValidator>
<a href="javascript:popSecondaryLarge('/velveRia/myRecords/Students/Search.aspx?lookup=Y')">Search</a>
<asp:Button ID="btnFind" runat="server" Text="Details" OnClick="btnFind_Click" CssClass="button" />
</td>
</tr>
<tr>
                    <td><asp:Label  ID="Label1" runat="server" Text="Class:"></asp:Label></td>
                    <td>
                        <asp:DropDownList AutoPostBack="True"  onselectedindexchanged="dopClass_SelectedIndexChanged" ID="dopClass" runat="server"  AppendDataBoundItems="true" 
                         DataTextField="ClassName" DataValueField="ClassID" 
                         Width="135">
                         <asp:ListItem  Text="-" Value="" ></asp:ListItem>
                         </asp:DropDownList>
                        <asp:RequiredFieldValidator ID="RequiredFieldValidator4"
                            runat="server" ControlToValidate="dopClass" ErrorMessage="Required" ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                    </td>
                </tr>     
                <tr>
                    <td style="height: 31px"><asp:Label  ID="Label2" runat="server" Text="Name:"></asp:Label></td>
                    <td style="height: 31px">
                        <asp:Label ID="lblName" runat="server" Text=""></asp:Label>
                    </td>
                </tr>     
                <tr>
                <td><asp:Label ID="lblDorm" runat="server" Text="Dormitory(Boarding):"></asp:Label></td>
                <td>
                    <asp:DropDownList ID="drpDorm" runat="server"  DataTextField="Dormitory" 
                        DataValueField="DormID" AppendDataBoundItems="true">
                    <asp:ListItem Text="- Not Applicable -" Value=""></asp:ListItem> 
                    </asp:DropDownList>
                </td>
                </tr>
              <tr>
            <td>Scholarship:</td>
            <td>
                <asp:DropDownList ID="dopScholarship" runat="server" AppendDataBoundItems="true" 
                    DataTextField="Name" DataValueField="ScholarshipID" Enabled="False">
                    <asp:ListItem Text="- Not Applicable -" Value=""></asp:ListItem>
                </asp:DropDownList>
            </td>
            
            </tr>
<tr>
<td>Current Academic Year</td>
<td>
<asp:DropDownList ID="drpCurrentAcademicYear" runat="server" 
        DataTextField="AcademicYear" DataValueField="YearID" AutoPostBack="True" 
        onselectedindexchanged="drpCurrentAcademicYear_SelectedIndexChanged"></asp:DropDownList>
</td>
</tr>
<tr>
<td>Current Term</td>
<td>
<asp:DropDownList ID="drpCurrentTerm" runat="server" DataTextField="TermName" 
        DataValueField="TermID" AutoPostBack="True" 
        onselectedindexchanged="drpCurrentTerm_SelectedIndexChanged"></asp:DropDownList>
</td>
</tr>
 <tr>
                    <td><asp:Label  ID="lblBeginDate" runat="server" Text="Assigned Date:"></asp:Label></td>
                    <td>
                        <BasicFrame:BasicDatePicker ID="bdpDate" runat="server" 
                            DateFormat="ddd, d. MMMM (yyyy)" 
                            DisplayType="Text" />
                        <asp:RequiredFieldValidator ID="RequiredFieldValidator1"
                            runat="server" ControlToValidate="bdpDate" ErrorMessage="Required" ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                    </td>
                </tr>
<tr>

<td colspan="2" align="center">
<asp:Button ID="btnSave" runat="server" Text="Submit" OnClick="btnSave_Click"
        CssClass="button" ValidationGroup="Validator" Enabled="False" />
<input type="button" value="Cancel" onclick="self.location='Default3.aspx'" class="button" />
</td>
</tr>
<tr>
<td  align="center" colspan="5">
<asp:GridView ID="grdStudentClasses" runat="server" AutoGenerateColumns="False" 
        DataKeyNames="StudentID,ClassID,TermID" 
        AllowPaging="True" PageSize="25" OnRowCreated="grd_OnRow" 
        onrowdeleting="grdStudentClasses_Delete" 
        onpageindexchanging="grdStudentClasses_PageIndexChanging" 
        onrowediting="grdStudentClasses_RowEditing">
        <Columns>
            <asp:BoundField HeaderText="Student ID" DataField="StudentID" />
            <asp:TemplateField HeaderText="Student Name">
                <ItemTemplate>
                    <%# VelveRia.Classes.Utilities.FieldNames.StudentName(Eval("StudentID"))%>
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Class">
                <ItemTemplate>
                    <%# VelveRia.Classes.Utilities.FieldNames.ClassName(Eval("ClassID"))%>
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Academic Year">
                <ItemTemplate>
                    <%# VelveRia.Classes.Utilities.FieldNames.TermAccYear(Eval("TermID"))%>
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Term">
                <ItemTemplate>
                    <%# VelveRia.Classes.Utilities.FieldNames.TermName(Eval("TermID"))%>
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Res. Status">
                <ItemTemplate>
                    <%# VelveRia.Classes.Utilities.FieldNames.DormName(Eval("DormID"))%>
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField HeaderText="Date Assigned" DataField="DateAssigned" 
                DataFormatString="{0: ddd, d. MMMM (yyyy)}" />
            <asp:TemplateField HeaderText="Edit">
                <ItemTemplate>
<asp:LinkButton ID="lbtnEdit" runat="server" CommandName="Edit">
                         <img src="/velveRia/images/pencil-icon.gif" alt="Edit" />
                        </asp:LinkButton>
</ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Delete">
                <ItemTemplate>
                        <asp:LinkButton ID="lbtnDelete" runat="server" OnClientClick="return confirm('Sure you want to delete this?')" CommandName="Delete">
                         <img src="/velveRia/images/delete-icon.gif" alt="Delete" />
                        </asp:LinkButton>
                    </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
</td>
</tr>
</table>
</div>
</asp:Content>
