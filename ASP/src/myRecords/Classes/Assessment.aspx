<%@ Page Language="VB" MasterPageFile="~/myRecords/iRecord.master" AutoEventWireup="true"
    CodeBehind="Assessment.aspx.vb" Inherits="myRecords_Classes_Assessment" EnableSessionState="True" maintainScrollPositionOnPostback="true" Title="Untitled Page" %>

<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" runat="server">

<script src="../../Scripts/Scripts.js" type="text/javascript"></script>
<div class="componentheading">
Manual Assessment
</div>
<asp:HiddenField ID="hdnStudentID" runat="server" />
<asp:HiddenField ID="hdnClassID" runat="server" />
<div>
<asp:Panel ID="pnlError" runat="server" EnableViewState="false" Visible="false">
    <dl id="system-message">
        <dt class="error">Error</dt>
            <dd class="error message fade">
	            <ul>
                    <asp:Label ID="lblError" runat="server" EnableViewState="false"></asp:Label>
	            </ul>
            </dd>
    </dl>
    </asp:Panel>
<asp:Panel ID="pnlClassDetails" runat="server"  Visible="true">
<table>                
  <tr>
                    <td><asp:Label ID="Label2" runat="server" Text="Class:"></asp:Label></td>
                    <td>
                        <asp:DropDownList ID="dopClass" runat="server" AppendDataBoundItems="true" 
                            DataTextField="ClassName" DataValueField="ClassID" Width="150px" 
                            AutoPostBack="true" onselectedindexchanged="dopClass_SelectedIndexChanged">
                        <asp:ListItem Text="-" Value=""></asp:ListItem>
                        </asp:DropDownList>
                        <asp:RequiredFieldValidator ID="RequiredFieldValidator2" runat="server" 
                            ControlToValidate="dopClass" ErrorMessage="Required" 
                            ValidationGroup="Validator">*</asp:RequiredFieldValidator>                            
                    </td>
                </tr>  
                <tr>
                    <td><asp:Label ID="Label1" runat="server" Text="Subject:"></asp:Label></td>
                    <td>
                        <asp:DropDownList ID="dopSubject" runat="server" AppendDataBoundItems="true" 
                            DataTextField="SubjectName" DataValueField="SubjectID" Width="200px">
                        <asp:ListItem Text="-" Value=""></asp:ListItem>
                        </asp:DropDownList>
                        <asp:RequiredFieldValidator ID="RequiredFieldValidator4" runat="server" 
                            ControlToValidate="dopSubject" ErrorMessage="Required" 
                            ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                    </td>
                </tr>
                <tr>
                    <td><asp:Label ID="Label3" runat="server" Text="Exam Type:"></asp:Label></td>
                    <td>
                        <asp:DropDownList ID="dopExamType" runat="server" AppendDataBoundItems="true" 
                            DataTextField="ExamType" DataValueField="ExamTypeID" Width="135px">
                        <asp:ListItem Text="-" Value=""></asp:ListItem>
                        </asp:DropDownList>
                        <asp:RequiredFieldValidator ID="RequiredFieldValidator3" runat="server" 
                            ControlToValidate="dopExamType" ErrorMessage="Required" 
                            ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                    </td>
                </tr>          
           
<tr>
<td>Current Academic Year</td>
<td>
<asp:DropDownList ID="drpCurrentAcademicYear" runat="server" 
        DataTextField="AcademicYear" DataValueField="YearID" AutoPostBack="true" 
        onselectedindexchanged="drpCurrentAcademicYear_SelectedIndexChanged" 
        ></asp:DropDownList>
</td>
</tr>
<tr>
<td>Current Term</td>
<td>
<asp:DropDownList ID="drpCurrentTerm" runat="server" 
        DataTextField="TermName" DataValueField="TermID" 
        ></asp:DropDownList>
</td>
</tr>
 <tr>
                    <td><asp:Label ID="lblBeginDate" runat="server" Text="Assessment Date:"></asp:Label></td>
                    <td>
                        <bdp:BasicDatePicker ID="bdpDate" runat="server" DateFormat="ddd, d. MMMM (yyyy)" 
                            DisplayType="DropDownLists"></bdp:BasicDatePicker>
                        <asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" 
                            ControlToValidate="bdpDate" ErrorMessage="Required" 
                            ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                    </td>
                </tr>
<tr>

<td colspan="2" align="center">
<asp:Button CssClass="button" ID="btnContinue" runat="server" Text="Continue" 
        onclick="btnContinue_Click" ValidationGroup="Validator"/>
<input type="button" value="Cancel" onclick="self.location='AssessmentMain.aspx'" class="button" />
</td>
</tr>
</table>
</asp:Panel>
<asp:Panel ID="pnlAssessment" runat="server" Visible="true">
<table>
<tr>
<td  align="center" colspan="5">
    <asp:GridView ID="grdAssessment" runat="server" AllowPaging="True" 
        AutoGenerateColumns="False" DataKeyNames ="AssessmentID,StudentID" 
        PageSize="25" onpageindexchanging="grdAssessment_PageIndexChanging" 
        onselectedindexchanging="grdAssessment_SelectedIndexChanging">
        <Columns>
            <asp:TemplateField HeaderText="No">
                <ItemTemplate>
                   <%# Convert.ToString(Container.DataItemIndex+1) %>
                </ItemTemplate>
            </asp:TemplateField>            
            <asp:BoundField DataField="StudentID" HeaderText="Student ID" />
            <asp:BoundField DataField="StudentName" HeaderText="Student Name" />
            <asp:TemplateField HeaderText="Marks">
                <ItemTemplate>
                    <asp:TextBox ID="txtMarks" runat="server" Text="<%#Bind('Mark') %>" 
                        Width="50px"></asp:TextBox><asp:RangeValidator ControlToValidate="txtMarks" 
                        ErrorMessage="Invalid mark" ID="RangeValidator1" MaximumValue="1000" 
                        MinimumValue="0" runat="server" Type="Double" ValidationGroup="CheckMarks">*</asp:RangeValidator>
                </ItemTemplate>
            </asp:TemplateField>            
            <asp:CommandField ButtonType="Button" ShowSelectButton="True" 
                SelectText="Save" ControlStyle-CssClass="button" 
                ValidationGroup="CheckMarks" CausesValidation="true" >

<ControlStyle CssClass="button"></ControlStyle>
            </asp:CommandField>
        </Columns>
    </asp:GridView>
</td>
</tr>
<tr>
<td  align="center" colspan="5">
    <asp:Button ID="btnSubmitAll" runat="server" Text="[ Save All ]" Visible="false" 
        ValidationGroup="CheckMarks" CssClass="button" 
        onclick="btnSubmitAll_Click" ></asp:Button>
    &nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp; <asp:Button ID="btnConfirm" runat="server" Text="[ Confirm Marks]" 
        CssClass="button" OnClientClick="return confirm('Sure you have confirmed all marks(All Score Types)? Confirmed marks cannot be modified!')" 
        onclick="btnConfirm_Click" Visible="false"></asp:Button></td>
</tr>
</table>
</asp:Panel>
</div>
</asp:Content>
