<%@ Page Language="VB" MasterPageFile="~/myRecords/iRecord.master" AutoEventWireup="true" CodeBehind="Download.aspx.vb" Inherits="myRecords_GenExams_Download" title="Download General Marks" %>

<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" Runat="Server">
     <div class="componentheading">
        Upload General Exam Scores
    </div>
<asp:HiddenField ID="hdnClassID" runat="server" />
<div>
<asp:Panel ID="pnlError" runat="server" Visible="false" >
    <dl id="system-message">
        <dt class="error">Error</dt>
            <dd class="error message fade">
	            <ul>
                    <asp:Label ID="lblError" runat="server" EnableViewState="false" ></asp:Label>
	            </ul>
            </dd>
    </dl>
    </asp:Panel>
    
<asp:Panel ID="pnlClassDetails" runat="server">

    <table class="adminform">
    <tr>
        <td class="padded">
            <asp:Label ID="Label2" runat="server" 
                Text="Class:"></asp:Label>            
            <asp:DropDownList ID="dopClass" runat="server" DataTextField="ClassName" DataValueField="ClassID" 
                AutoPostBack="True" 
                onselectedindexchanged="dopClass_SelectedIndexChanged" ></asp:DropDownList>  
            <asp:RequiredFieldValidator ID="RequiredFieldValidator2" runat="server"  ControlToValidate="dopClass" ErrorMessage="*" ValidationGroup="Validator"></asp:RequiredFieldValidator><br />              
            <asp:Label ID="Label6" runat="server" 
                Text="Academic Year:"></asp:Label>
            &nbsp;<asp:DropDownList ID="drpCurrentAcademicYear" runat="server" Width="200px" DataTextField="AcademicYear" DataValueField="YearID" 
 AutoPostBack="True" 
                onselectedindexchanged="drpCurrentAcademicYear_SelectedIndexChanged">
            </asp:DropDownList>&nbsp;
            <span class="auto-style1">Term:</span> <asp:DropDownList ID="drpCurrentTerm" runat="server" Width="140px" DataTextField="TermName" DataValueField="TermID" 
 AutoPostBack="True" 
                onselectedindexchanged="drpCurrentTerm_SelectedIndexChanged">
            </asp:DropDownList><br />              
            <asp:Label ID="Label1" runat="server"  
                Text="General Exam:"></asp:Label>
                <asp:DropDownList 
                ID="dopGenExam" runat="server" DataTextField="ExamName" DataValueField="ExamID">                

            </asp:DropDownList>
            <asp:Button ID="btnContinue" runat="server" CssClass="button" 
 Text="Download" 
                ValidationGroup="Validator" onclick="btnContinue_Click" />
        </td>                       
    </tr>
    
    
    </table>
    </asp:Panel>
   
</asp:Content>
