<%@ Page Language="VB" MasterPageFile="~/myRecords/iRecord.master" AutoEventWireup="true" EnableViewState="true" ValidateRequest="true" CodeBehind="Default.aspx.vb" Inherits="myRecords_Reports_Default" MaintainScrollPositionOnPostBack="true" Title="Untitled Page" %>


<asp:Content ID="Content3" ContentPlaceHolderID="headContent" runat="server">
    <script src="../../Scripts/Scripts.js" type="text/javascript"></script>
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="server">
    <table class="adminlist" width="100%">
        <thead>
            <tr><th> Records: Reports</th></tr>
             <tr><td align="center"><asp:Label ID="lblinform" Text="General Options (Select where applicable)" runat="server" /></td></tr>
            
        </thead>
        <tbody>
        <tr>
        <td>Gender:<asp:DropDownList ID="dopGender" runat="server">
            <asp:ListItem Text="-" Value="" />
            <asp:ListItem Text="Male" Value="Male" />
            <asp:ListItem Text="Female" Value="Female" />
            </asp:DropDownList>
            Academic year:<asp:DropDownList ID="dopAccYear" runat="server" 
             
                AppendDataBoundItems="true" AutoPostBack="True" DataTextField="AcademicYear" 
                DataValueField="YearID" Width="100px" 
                onselectedindexchanged="dopAccYear_SelectedIndexChanged" >
                <asp:ListItem Text="-" Value="" />
            </asp:DropDownList><asp:RequiredFieldValidator ID="RequiredFieldValidator4" runat="server" 
                ErrorMessage="Student ID Require" ControlToValidate="dopAccYear" 
                SetFocusOnError="True" ValidationGroup="stdID">*</asp:RequiredFieldValidator>
             Term:<asp:DropDownList ID="dopTerm" runat="server" DataTextField="TermName" 
                DataValueField="TermID" Width="100px">
                <asp:ListItem Text="-" Value="" />
            </asp:DropDownList><asp:RequiredFieldValidator ID="RequiredFieldValidator5" runat="server" 
                ErrorMessage="Student ID Require" ControlToValidate="dopTerm" 
                SetFocusOnError="True" ValidationGroup="stdID">*</asp:RequiredFieldValidator>
            Day/Boarding:<asp:DropDownList ID="dopDayBoarding" runat="server">
            <asp:ListItem Text="-" Value="" />
            <asp:ListItem Text="Day" Value="Day" />
            <asp:ListItem Text="Boarding" Value="Boarding" />
            </asp:DropDownList>
        </td>
        </tr>
        </tbody>
    </table>
    <br />
    <asp:Panel ID="Panel1" runat="server" Width="700px"></asp:Panel>
        <!--Student Section-->
        <table class="adminlist">
            <thead>
                <tr>
                    <th height="25px">
                        Student:
                    </th>
                </tr>
            </thead>
            <tbody>
            <tr>
            <td>
                    Student ID: <asp:TextBox ID="txtStudentID" runat="server" 
                        ontextchanged="txtStudentID_TextChanged" AutoPostBack="True"></asp:TextBox>
                    <asp:RequiredFieldValidator ID="rStdID" runat="server" 
                        ErrorMessage="Student ID Require" ControlToValidate="txtStudentID" 
                        SetFocusOnError="True" ValidationGroup="stdID">*</asp:RequiredFieldValidator>
                    </td>
                        <td> 
                            <asp:LinkButton ID="ltbnStdReport" runat="server" OnClick="ltbnStdReport_Click" 
                                ValidationGroup="stdID">Demography</asp:LinkButton>  </td>
                        <td><asp:LinkButton ID="lbtnstdTerminalRpt" runat="server" 
                                onclick="lbtnstdTerminalRpt_Click" ValidationGroup="stdID">Terminal Report</asp:LinkButton>   </td>
                        <td><asp:LinkButton ID="lbtnstdAcaRpt" runat="server" 
                                onclick="lbtnstdAcaRpt_Click" ValidationGroup="stdID">Academic Report</asp:LinkButton>                       
                        </td>
                        </tr>
                        <tr><td>
                            <asp:LinkButton ID="lbtnstdStatusHis" runat="server" 
                                onclick="lbtnstdStatusHis_Click" ValidationGroup="stdID">Status History</asp:LinkButton>  </td>
                        <td>  
                            <asp:LinkButton ID="lbtnStdAsessment" runat="server" 
                                onclick="lbtnStdAsessment_Click" ValidationGroup="stdID">Assessment</asp:LinkButton>  </td>
                        <td><asp:LinkButton ID="lbtnStdClassHistory" runat="server" 
                                OnClick="lbtnStdClassHistory_Click" ValidationGroup="stdID">Classes History</asp:LinkButton></td>
                        </tr>
                        <tr>
                            <td>
                                <asp:LinkButton ID="lbtnGuardAdd" runat="server" 
                                    Onclick="lbtnGuardAdd_Click" ValidationGroup="stdID">Guardian Address</asp:LinkButton>
                            </td>
                            <td>
                                <asp:LinkButton ID="lbtnStdTranscript" runat="server" onclick="lbtnStdTranscript_Click" ValidationGroup="stdID">Student Transcript</asp:LinkButton>
                            </td>
                            <td>
                                <asp:LinkButton ID="lbtnStdProg" runat="server" onclick="lbtnStdProg_Click" 
                                    ValidationGroup="stdID">Student Progress</asp:LinkButton>
                            </td>
                        </tr>
                        </tbody>
            <tbody>
            <!--Class Reports-->
                <tr>
                    <td>
                        Class 
                        <asp:DropDownList ID="dopClass" runat="server" DataTextField="ClassName" 
                            DataValueField="ClassID" AppendDataBoundItems="true">
                            <asp:ListItem Text="-Choose-" Value="" />
                        </asp:DropDownList>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" 
                            ErrorMessage="Class Required" ControlToValidate="dopClass" 
                            SetFocusOnError="True" ValidationGroup="stdID_2">*</asp:RequiredFieldValidator>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator6" runat="server" 
                            ErrorMessage="Class Required" ControlToValidate="dopClass" 
                            SetFocusOnError="True" ValidationGroup="classGroup">*</asp:RequiredFieldValidator>
                </td>
            </tr>
            <tr>
                <td colspan="2">
                    <table>
                    <tr><td>
                        <asp:LinkButton ID="lbtnClassLstrpt" runat="server" Text="Class List" 
                            onclick="lbtnClassLstrpt_Click"></asp:LinkButton>  </td>
                        <td><asp:LinkButton ID="lbtnClassTermnalRpt" runat="server" 
                                Text="Print Terminal Reports" onclick="lbtnClassTermnalRpt_Click" 
                                ValidationGroup="classGroup" OnClientClick="return confirm('This will send directly to printer.Sure you want to Print all Terminal Reports for selected class?') "></asp:LinkButton>   </td>
                        <td><asp:LinkButton ID="lbtnClassPositionsRpt" runat="server" 
                                Text="Positions" onclick="lbtnClassPositionsRpt_Click" 
                                ValidationGroup="classGroup"></asp:LinkButton>                       
                </td>
                        </tr>
                        <tr><td>
                            <asp:LinkButton ID="lbtnClassAssessment" runat="server" Text="Assessment" 
                                onclick="lbtnClassAssessment_Click" ValidationGroup="classGroup"></asp:LinkButton>  </td>
                        <td>
                            <asp:LinkButton ID="lbtnClassPerform" runat="server" Text="Class Performance" 
                                onclick="lbtnClassPerform_Click" ValidationGroup="classGroup"></asp:LinkButton></td>
                        </tr>
                    </table>
                </td>
                <td><asp:LinkButton ID="lbtnStaffList" runat="server" Text="Teaching Staff" 
                        onclick="lbtnStaffList_Click"></asp:LinkButton></td>
                <td>
                    <asp:LinkButton ID="lbtnNonTe" runat="server" Text="Non-Teaching Staff" 
                        onclick="lbtnNonTe_Click"></asp:LinkButton>
                </td>
            </tr>
            <tr>
                <td>Teacher:</td>
                <td>
                   <asp:DropDownList ID="dopTeacher" runat="server" AppendDataBoundItems="true" 
                        DataTextField="TeacherName" DataValueField="TeacherID" Width="200px" 
                        AutoPostBack="True" onselectedindexchanged="dopTeacher_SelectedIndexChanged">
                        <asp:ListItem Text="-Choose-" Value="" />
                    </asp:DropDownList>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator2" runat="server" 
                        ErrorMessage="Teacher Required" ControlToValidate="dopTeacher" 
                        SetFocusOnError="True" ValidationGroup="TeacherGroup">*</asp:RequiredFieldValidator>
                </td>
            </tr>
            <tr>
                <td colspan="2">
                    <table>
                    <tr><td>
                        <asp:LinkButton ID="lbtnTeacherDemo" runat="server" Text="Demography" 
                            onclick="lbtnTeacherDemo_Click" ValidationGroup="TeacherGroup"></asp:LinkButton>  </td>
                        <td><asp:LinkButton ID="lbtnTeacherSubjects" runat="server" 
                                Text="Subjects Teachers" onclick="lbtnTeacherSubjects_Click"></asp:LinkButton>   </td>
                        <td><asp:LinkButton ID="lbtnTeacherClass" runat="server" 
                                Text="Class Teachers" onclick="lbtnTeacherClass_Click"></asp:LinkButton>                       
                </td>
                        </tr>
                        <tr>
                            <td colspan="3">Subject:
                            <asp:DropDownList ID="dopTeacherSubject" runat="server" 
                                    DataTextField="SubjectName" DataValueField="SubjectID" Width="150px">
                                    <asp:ListItem Text="-Choose-" Value="" />
                                </asp:DropDownList>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator3" runat="server" 
                        ErrorMessage="Class Required" ControlToValidate="dopTeacherSubject" 
                        SetFocusOnError="True" ValidationGroup="TeacherClassGrp">*</asp:RequiredFieldValidator>
                            <asp:LinkButton ID="lbtnTeacherAssessment" runat="server" Text="Assessment" 
                                    onclick="lbtnTeacherAssessment_Click" ValidationGroup="TeacherClassGrp"></asp:LinkButton>
                    <asp:LinkButton ID="lbtnStats" runat="server" Text="Statistics" 
                        onclick="lbtnStats_Click"></asp:LinkButton>
                                        <asp:LinkButton ID="lbtnSchAdmisionList" runat="server" 
                                Text="Admission List" onclick="lbtnSchAdmisionList_Click"></asp:LinkButton>  </td>
                        <td><asp:LinkButton ID="lbtnSchClassList" runat="server" Text="Class Lists" onclick="lbtnSchClassList_Click"></asp:LinkButton>   </td>
                        <td><asp:LinkButton ID="LinkButton14" runat="server">Terminal Reports</asp:LinkButton>                       
                </td>
                        </tr>
                        <tr>
                        <td><asp:LinkButton ID="lbtnSchCurrentStudents" runat="server" 
                                Text="Current Students" onclick="lbtnSchCurrentStudents_Click"></asp:LinkButton> </td>
                        <td></td>
                        <td></td>
                        </tr>
                        <tr><td>Status:</td>
                            <td><asp:DropDownList ID="dopSchStatus" runat="server" AppendDataBoundItems="true" DataTextField="StatusName" DataValueField="StatusID" Width="100px" >
                            <asp:ListItem Text="-Choose-" Value="" />
                            </asp:DropDownList></td>
                            <td><asp:LinkButton ID="lbtnSchStatus" runat="server" Text="View" 
                                    onclick="lbtnSchStatus_Click"></asp:LinkButton>  </td>
                        
                        </tr>
                        <tr><td>Form:</td>
                            <td><asp:DropDownList ID="dopSchLevel" runat="server" AppendDataBoundItems="true" DataTextField="Description" DataValueField="CategoryID" Width="100px">
                                <asp:ListItem Text="-Choose-" Value="" />
                                </asp:DropDownList></td>
                            <td><asp:LinkButton ID="lbtnschLevel" runat="server" Text="View" 
                                    onclick="lbtnschLevel_Click"></asp:LinkButton>  </td>
                        
                        </tr>
                        <tr><td>Program:</td> 
                            <td><asp:DropDownList ID="dopSchProgram" runat="server" AppendDataBoundItems="true" DataTextField="ProgramName" DataValueField="ProgramID" Width="100px" >
                            <asp:ListItem Text="-Choose-" Value="" />
                            </asp:DropDownList></td>
                            <td><asp:LinkButton ID="lbtnSchProgram" runat="server" Text="View" 
                                    onclick="lbtnSchProgram_Click"></asp:LinkButton>  </td>
                        
                        </tr>
                        <tr><td>House:</td>
                            <td><asp:DropDownList ID="dopSchHouse" runat="server" AppendDataBoundItems="true" DataTextField="Dormitory" DataValueField="DormID" Width="100px" >
                             <asp:ListItem Text="-Choose-" Value="" />
                             </asp:DropDownList></td>
                            <td><asp:LinkButton ID="lbtnSchHouse" runat="server" Text="View" 
                                    onclick="lbtnSchHouse_Click"></asp:LinkButton>  </td>
                        
                        </tr>
                        <tr><td>Dormitory:</td>
                            <td><asp:DropDownList ID="dopSchDorm" runat="server" AppendDataBoundItems="true" DataTextField="Dormitory" DataValueField="DormID" Width="100px" >
                             <asp:ListItem Text="-Choose-" Value="" />
                             </asp:DropDownList></td>
                            <td><asp:LinkButton ID="lbtnSchDorm" runat="server" Text="View" 
                                    onclick="lbtnSchDorm_Click"></asp:LinkButton></td>
                        
                        </tr>
                        <tr><td>Scholarship:</td>
                            <td><asp:DropDownList ID="dopSchScholarship" runat="server" AppendDataBoundItems="true" DataTextField="Name" DataValueField="ScholarshipID" Width="100px" >
                             <asp:ListItem Text="-Choose-" Value="" />
                             </asp:DropDownList></td>
                            <td><asp:LinkButton ID="lbtnSchScholraship" runat="server" Text="View" 
                                    onclick="lbtnSchScholraship_Click"></asp:LinkButton>  </td>
                        
                        </tr>
                        <tr><td>Denomination:</td>
                            <td><asp:DropDownList ID="dopSchDenom" runat="server" AppendDataBoundItems="true" DataTextField="Denomination" DataValueField="ID" Width="100px" >
                             <asp:ListItem Text="-Choose-" Value="" />
                             </asp:DropDownList></td>
                            <td><asp:LinkButton ID="lbtnSchDenom" runat="server" Text="View" 
                                    onclick="lbtnSchDenom_Click"></asp:LinkButton>  </td>
                        
                        </tr>
                        <tr><td>Form Positions:</td>
                            <td><asp:DropDownList ID="dopLevelPos" runat="server" AppendDataBoundItems="true" DataTextField="Description" DataValueField="CategoryID" Width="100px" >
                            <asp:ListItem Text="-Choose-" Value="" />
                            </asp:DropDownList></td>
                            <td><asp:LinkButton ID="LinkButton2" runat="server" Text="View" 
                                    onclick="lbtnLevelPos_Click"></asp:LinkButton></td>
                        </tr>
                    </table>
                </td>
                
            </tr>
            </tbody>
        </table>
</asp:Content>
