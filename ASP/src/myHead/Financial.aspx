<%@ Page MasterPageFile="~/myHead/iHead.master" AutoEventWireup="true" CodeBehind="Financial.aspx.vb" Inherits="myHead_Financial" trace="false" Title="Untitled Page"
    Language="vb" %>

<asp:Content ID="Content1" ContentPlaceHolderID="headContent" Runat="Server">

    <script src="../Scripts/Scripts.js" type="text/javascript"></script>
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" Runat="Server">
    <table class="adminlist" width="100%">
        <thead>
            <tr><th> Bursery: Reports</th></tr>
             <tr><td align="center"><asp:Label ID="lblinform" runat="server" Text="General Options (Select where applicable)"></asp:Label></td></tr>
            
        </thead>
        <tbody>
        <tr>
        <td>Gender:<asp:DropDownList ID="dopGender" runat="server">
                <asp:ListItem Text="-" Value=""></asp:ListItem>
                <asp:ListItem Text="Male" Value="Male"></asp:ListItem>
                <asp:ListItem Text="Female" Value="Female"></asp:ListItem>
            </asp:DropDownList>
            Academic year:<asp:DropDownList ID="dopAccYear" runat="server" 
                AppendDataBoundItems="True" DataTextField="AcademicYear" 
                DataValueField="YearID" Width="100px" AutoPostBack="True" 
                onselectedindexchanged="dopAccYear_SelectedIndexChanged">
                <asp:ListItem Text="-" Value=""></asp:ListItem>
            </asp:DropDownList><asp:RequiredFieldValidator ID="RequiredFieldValidator4" runat="server" 
                ControlToValidate="dopAccYear" ErrorMessage="Student ID Require" 
                SetFocusOnError="True" ValidationGroup="stdID">*</asp:RequiredFieldValidator>
             Term:<asp:DropDownList ID="dopTerm" runat="server" DataTextField="TermName" 
                DataValueField="TermID" Width="100px">
                <asp:ListItem Text="-" Value=""></asp:ListItem>
            </asp:DropDownList><asp:RequiredFieldValidator ID="RequiredFieldValidator5" runat="server" 
                ControlToValidate="dopTerm" ErrorMessage="Student ID Require" 
                SetFocusOnError="True" ValidationGroup="stdID">*</asp:RequiredFieldValidator>
            Day/Boarding:<asp:DropDownList ID="dopDayBoarding" runat="server">
                <asp:ListItem Text="-" Value=""></asp:ListItem>
                <asp:ListItem Text="Day" Value="Day"></asp:ListItem>
                <asp:ListItem Text="Boarding" Value="Boarding"></asp:ListItem>
            </asp:DropDownList>
        </td>         

        </tr>
        
        </tbody>
    </table>
                                                        
    <br />
    <asp:Panel ID="Panel1" runat="server" Width="700px">
        <table class="adminlist" width="100%">
            <thead>
                <tr>
                    <th>Fees/Bursery Statement</th>
                </tr>
            </thead>
            <tbody>
                <tr>
                    <td>
                        Student ID:
                        <asp:TextBox ID="txtStudentID" runat="server"></asp:TextBox>
                    <asp:RequiredFieldValidator ID="rStdID" runat="server" ControlToValidate="txtStudentID"
                            ErrorMessage="Student ID Require" SetFocusOnError="True" ValidationGroup="stdID">*</asp:RequiredFieldValidator>
                    </td>
                </tr>
            </tbody>
        </table>
        <table class="adminlist" width="100%">
            <thead>
                <tr>
                    <th>
                        Student
                    </th>
                </tr>
            </thead>
            <tbody>
                <tr>
                    <td>
                        <table>
                            <tr><td>
                                <asp:LinkButton ID="ltbnStdFinStatement" runat="server" ValidationGroup="stdID" 
                                    onclick="ltbnStdFinStatement_Click" Text="Financial Details"></asp:LinkButton>  </td>
                        <td><asp:LinkButton ID="lbtnstdBill" runat="server" ValidationGroup="stdID" 
                                    onclick="lbtnstdBill_Click" Text="Student Bill"></asp:LinkButton>   </td>
                        <td>
                            <asp:LinkButton ID="lbtnstdPmnts" runat="server" ValidationGroup="stdID" 
                                    onclick="lbtnstdPmnts_Click" Text="Term Payments"></asp:LinkButton>  </td>
                        </tr>
                        <tr>
                        <td>
                            <asp:LinkButton ID="lbtnStdPermit" runat="server" ValidationGroup="stdID" OnClientClick="return confirm('Sure you want to generate permit for student? This will replace any previous permit')" 
                                    onclick="lbtnStdPermit_Click">
                            Permit</asp:LinkButton>
                                </td></tr>
                        </table>
                    </td>
                </tr>
            </tbody>
        </table>
        <br />
        <table class="adminlist" width="100%">
            <thead>
                <tr>
                    <th>
                        Class
                    </th>
                </tr>
            </thead>
            <tbody>
                <tr>
                    <td>Class:<asp:DropDownList ID="dopClass" runat="server" DataTextField="ClassName" 
                            DataValueField="ClassID" AppendDataBoundItems="True">
                            <asp:ListItem Text="-Choose-" Value=""></asp:ListItem>
                        </asp:DropDownList>
                <asp:RequiredFieldValidator ID="RequiredFieldValidator3" runat="server" 
                            ControlToValidate="dopClass" ErrorMessage="Class Required" 
                            SetFocusOnError="True" ValidationGroup="classGroup">*</asp:RequiredFieldValidator>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" 
                            ControlToValidate="dopClass" ErrorMessage="Class Required" 
                            SetFocusOnError="True" ValidationGroup="stdID_2">*</asp:RequiredFieldValidator>
                </td>
            </tr>
            <tr>
                <td colspan="2">
                    <table>
                    <tr><td>
                        <asp:LinkButton ID="lbtnClassLstrpt" runat="server" 
                                onclick="lbtnClassLstrpt_Click" Text="Class Debtors"></asp:LinkButton>  </td>
                        <td><asp:LinkButton ID="lbtnClassTermnalRpt" runat="server" 
                                    ValidationGroup="classGroup" onclick="lbtnClassTermnalRpt_Click" Text="Class Full Paymaent"></asp:LinkButton>   </td>
                        <td><asp:LinkButton 
                                    ID="LinkButton5" runat="server" 
                                    onclick="LinkButton5_Click">Current Balance List</asp:LinkButton></td>
                        </tr> 
                        <tr>
                        <td>
                            <asp:LinkButton ID="lbtnAllTerminalRpt" runat="server" 
                                OnClientClick="return confirm('This will send directly to printer.Sure you want to Print all Bills for selected class?')" 
                                ValidationGroup="classGroup" onclick="lbtnAllTerminalRpt_Click">Print Bills</asp:LinkButton>
                        </td>
                        <td>
                            <asp:LinkButton ID="LinkButton6" runat="server" 
                                onclick="LinkButton6_Click">Old 
            Debtors</asp:LinkButton>
                        </td>
                    </tr>
                    <tr>
                        <td>
                            <asp:LinkButton ID="lbtnSchAdmisionList" runat="server" 
                                onclick="lbtnSchAdmisionList_Click" Text="Debtors List"></asp:LinkButton>  </td>
                        <td style="width: 142px"><asp:LinkButton ID="lbtnSchClassList" runat="server" 
                                onclick="lbtnSchClassList_Click" Text="Full Paymant"></asp:LinkButton>   </td>
                        <td><asp:LinkButton ID="LinkButton7" runat="server" 
                                onclick="LinkButton3_Click">Current Balances</asp:LinkButton>                       
                </td>
                        </tr>
                        <tr>
                        <td>
                            <asp:LinkButton ID="lbtnTodayFeesDetails" runat="server" 
                                onclick="lbtnTodayFeesDetails_Click">Today's Fees Details</asp:LinkButton></td>
                        <td>
                            <asp:LinkButton ID="lbtntodayPmtSum" runat="server" 
                                onclick="lbtntodayPmtSum_Click" Text="Today's Payment Summary"></asp:LinkButton></td>
                            <td>
                                <asp:LinkButton ID="lbtnTodayPmtDetails" runat="server" 
                                    onclick="lbtnTodayPmtDetails_Click">Other Payment Details</asp:LinkButton></td>
                        </tr>
                        <tr>
                        <td>
                            <asp:LinkButton ID="lbtnAllPermit" runat="server" 
                                OnClientClick="return confirm('Sure you want to generate permit for School? This will replace any previous permit')" 
                                onclick="lbtnAllPermit_Click">Permit</asp:LinkButton></td>
                        <td>
                            <asp:LinkButton ID="lbtnPermitedStd" runat="server" 
                                onclick="lbtnPermitedStd_Click">Permitted Students</asp:LinkButton></td>
                        <td>
                            <asp:LinkButton ID="lbtnNotPermitedstd" runat="server" 
                                onclick="lbtnNotPermitedstd_Click">Not Permitted Students</asp:LinkButton></td>
                        </tr> 
                       
                    </table>
                    </td>
                </tr>
            </tbody>
        </table>
        <table class="adminlist" width="100%">
            <thead>
                <tr>
                    <th colspan="3">
                        Fees/Payment Report
                    </th>
                </tr>
            </thead>
            <tbody>
                 <tr>
                    <td>From:</td>
                    <td>
                         <bf:BasicDatePicker ID="dbpFrom" runat="server" 
                            DateFormat="ddd, d. MMMM (yyyy)" DisplayType="Date">
                        </bf:BasicDatePicker>
                        <asp:RequiredFieldValidator ID="RequiredFieldValidator6" runat="server" 
                            ControlToValidate="dbpFrom" ErrorMessage="Required" 
                            ValidationGroup="Periodic">*</asp:RequiredFieldValidator></td>                           
                        
                        </tr>
                        <tr><td>To:</td>
                            <td colspan="2">
                                <bf:BasicDatePicker ID="dbpTo" runat="server" 
                                     DateFormat="ddd, d. MMMM (yyyy)" DisplayType="Date">
                        </bf:BasicDatePicker>
                        <asp:RequiredFieldValidator ID="RequiredFieldValidator2" runat="server" 
                            ControlToValidate="dbpTo" ErrorMessage="Required" 
                            ValidationGroup="Periodic">*</asp:RequiredFieldValidator></td>                           
                        
                        </tr>
                        
                        <tr><td>Payment Type:</td>
                            <td colspan="2">
                                <asp:DropDownList ID="dopPaymentType" runat="server" DataTextField="Type" DataValueField="TypeID" AppendDataBoundItems="true">
                            <asp:ListItem Text="-" Value=""></asp:ListItem>
                        </asp:DropDownList>                              </td>                           
                        
                        </tr>
                        <tr>                        
                        <td>
                            <asp:LinkButton ID="lbtnFessDetails" runat="server" 
                                onclick="lbtnFessDetails_Click" ValidationGroup="Periodic">Fees Details</asp:LinkButton></td>
                                <td>
                            <asp:LinkButton ID="lbtnPmtSum" runat="server" 
                                ValidationGroup="Periodic" onclick="lbtnPmtSum_Click">Payment Summary</asp:LinkButton></td>
                        <td>
                            </td>
                        </tr>
                        <tr>
                        <td colspan="3"><asp:LinkButton ID="lbtnPmtDetails" runat="server" 
                                ValidationGroup="Periodic" onclick="lbtnPmtDetails_Click">Other Payment 
                            Details</asp:LinkButton>

                        </td>
                        </tr>
            </tbody>
        </table>
    </asp:Panel>
</asp:Content>
