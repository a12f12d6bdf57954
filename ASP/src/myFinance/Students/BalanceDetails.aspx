<%@ Page Title="Untitled Page" Language="vb" MasterPageFile="~/myFinance/Finance.master" AutoEventWireup="true" 
CodeBehind="BalanceDetails.aspx.vb" Inherits="myFinance_Students_BalanceDetails" 
maintainScrollPositionOnPostback="true"%>

<%@ Register src="../../Controls/sPassTable.ascx" tagname="sPassTable" tagprefix="uc1" %>
<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" Runat="Server">
<script src="../../Scripts/Scripts.js" type="text/javascript"></script>
<asp:HiddenField ID="hdnID" runat="server" />
<asp:Panel ID="pnlError" runat="server" Visible="False">
    <dl id="system-message">
        <dt class="error">Error</dt>
            <dd class="error message fade">
	            <ul>
                    <asp:Label ID="lblError" runat="server" EnableViewState="False"></asp:Label>
	            </ul>
            </dd>
    </dl>
    </asp:Panel>
    <table class="adminlist">
            <thead>
                <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" 
                        Text="Check Student's Balance Details"></asp:Label></th>
                    </tr>
                <tr><td colspan="2"><asp:Label ID="lblinform" runat="server" 
                        Text="Detailed Current Student Fees Status"></asp:Label></td>
                    </tr>
            </thead>
            
                <tr>
<td>Student ID</td>
<td>
<asp:TextBox ID="txtStudentID" runat="server" ></asp:TextBox><asp:RequiredFieldValidator ID="RequiredFieldValidator2" runat="server" 
        ControlToValidate="txtStudentID" ErrorMessage="Required" 
        ValidationGroup="Validator">*</asp:RequiredFieldValidator>
<a href="javascript:popSecondaryLarge('/velveRia/myFinance/Students/Search.aspx?lookup=Y')">
    Search</a>
<asp:Button ID="btnFind" runat="server" Text="Display" ValidationGroup="Validator" 
        CssClass="button" onclick="btnFind_Click" />
</td>
</tr>    
<tr><td colspan="2"></td></tr>
</table>
<asp:Panel ID="pnlDisplay" runat="server" Visible="False">
<table class="adminlist"> 
<thead>
            <tr>
                <th colspan="3">
                    <asp:Label ID="lblPSchInfo" runat="server" Text="Basic Info" />
                </th>
               
            </tr>
           
        </thead>          
                <tbody>                
                <tr>
                <td> Student Name</td>
                <td>
                    <asp:TextBox ID="txtName" runat="server" ReadOnly = "True" Width="238px"></asp:TextBox></td>
                    <td rowspan="4">
                        <uc1:sPassTable ID="stdPic" runat="server" />
                    </td>
                 </tr>
                 <tr>
                <td>Class</td>
                <td>
                    <asp:TextBox ID="txtClass" runat="server" ReadOnly = "True" Width="238px"></asp:TextBox></td>
                 </tr>
                  <tr>
                <td>Current Term</td>
                <td>
                    <asp:TextBox ID="txtTerm" runat="server" ReadOnly = "True"></asp:TextBox></td>
                 </tr>   
                <tr>
                <td>Current Academic Year</td>
                <td>
                    <asp:TextBox ID="txtAccyear" runat="server" ReadOnly = "True"></asp:TextBox>
                </td>
                 </tr>            
                                
                <tr>
                    <td colspan="3">
                        <asp:Label ID="Label1" runat="server" Text="Current Balance Info" />
                    </td>
                </tr>
                
                <tr>
                <td>Balance Brought Forward</td>
                <td>
                    <asp:TextBox ID="txtBBF" runat="server" ReadOnly = "True"></asp:TextBox></td>
                <td rowspan="5" valign="top">
                    <asp:GridView ID="grd" runat="server" AutoGenerateColumns = "False" 
                        DataKeyNames="StudentID" AllowPaging = "True" PageSize ="50"  OnPageIndexChanging="grd_PageIndexChanging">
                        <Columns>
                            <asp:BoundField HeaderText="Payment Date" DataField="PaymentDate" 
                                DataFormatString="{0: ddd, d. MMMM (yyyy)}" />
                            <asp:BoundField HeaderText = "Amount" DataField = "Amount" />
                            <asp:BoundField HeaderText="Receipt No" DataField="ReceiptNo" />
                        </Columns>
                    </asp:GridView></td>
                 </tr>
                 <tr>
                <td>Fees for Term</td>
                <td>
                    <asp:TextBox ID="txtTermFees" runat="server" ReadOnly = "True"></asp:TextBox></td>
                 </tr>
                  <tr>
                <td>Total Fees to Pay</td>
                <td>
                    <asp:TextBox ID="txtTotTermFees" runat="server" ReadOnly = "True"></asp:TextBox></td>
                 </tr>   
                <tr>
                <td>Total Fees Paid</td>
                <td>
                    <asp:TextBox ID="txtFeesPaid" runat="server" ReadOnly = "True"></asp:TextBox></td>
                 </tr>     
                 
                                      
                <tr>
                <td>Current Balance</td>
                <td>
                    <asp:TextBox ID="txtCurrentBal" runat="server" ReadOnly = "True"></asp:TextBox></td>
                 </tr>
                 
                 </tbody>
              </table>
              </asp:Panel>
</asp:Content>
