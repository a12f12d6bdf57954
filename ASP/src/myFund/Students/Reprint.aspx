<%@ Page Title="Untitled Page" Language="vb" MasterPageFile="~/myFund/iFund.master" AutoEventWireup="true" CodeBehind="Reprint.aspx.vb" MaintainScrollPositionOnPostBack="true" Inherits="myFund_Students_Reprint" %>
<%@ Import Namespace="System.Data" %>

<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" runat="server">
<script src="../../Scripts/Scripts.js" type="text/javascript"></script>
<asp:HiddenField ID="hdnID" runat="server" />

<asp:Panel ID="pnlError" runat="server" Visible="false">
    <dl id="system-message">
        <dt class="error">Error</dt>
            <dd class="error message fade">
	            <ul>
                    <asp:Label ID="lblError" runat="server" EnableViewState="false"></asp:Label>
	            </ul>
            </dd>
    </dl>
    </asp:Panel>
    <table class="adminlist">
            <thead>
                <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" 
                        Text="Re-print Student Payment Receipt"></asp:Label></th>
                    </tr>
                <tr><td colspan="2"><asp:Label ID="lblinform" runat="server" Text=""></asp:Label></td>
                    </tr>
            </thead>
            
                <tr>
<td>Student ID</td>
<td>
<asp:TextBox ID="txtStudentID" runat="server"></asp:TextBox><asp:RequiredFieldValidator 
        ID="RequiredFieldValidator2" runat="server" ControlToValidate="txtStudentID" 
        ErrorMessage="Required" ValidationGroup="Find">*</asp:RequiredFieldValidator>
<a href="javascript:popSecondaryLarge('/velveRia/myFund/Students/Search.aspx?lookup=Y')">
    Search</a>
<asp:Button ID="btnFind" runat="server" Text="Display" 
        ValidationGroup="Find" CssClass="button" Width="63px" OnClick="btnFind_Click" ></asp:Button>
</td>
</tr>    
<tr>
<td>Receipt No</td>
<td>
<asp:TextBox ID="txtReceiptNo" runat="server"></asp:TextBox><asp:RequiredFieldValidator 
        ID="RequiredFieldValidator3" runat="server" ControlToValidate="txtReceiptNo" 
        ErrorMessage="Required" ValidationGroup="FindReceipt">*</asp:RequiredFieldValidator>

<asp:Button ID="btnFindReceipt" runat="server" Text="Find" 
        ValidationGroup="FindReceipt" CssClass="button" Width="63px" OnClick="btnFindReceipt_Click" ></asp:Button>
</td>
</tr>
<tr><td colspan="2"></td></tr>
</table>
<asp:Panel ID="pnlDisplay" runat="server" Visible="False">
<table class="adminlist"> 
<thead>
            <tr>
                <th colspan="2">
                    <asp:Label ID="lblPSchInfo" runat="server" Text="Student Payment Details"></asp:Label>
                </th>
            </tr>           
        </thead> 
        <tbody>                
                <tr>
                <td> Student Name</td>
                <td>
                    <asp:TextBox ID="txtName" runat="server" ReadOnly="True" Width="238px"></asp:TextBox></td>
                 </tr>
                 <tr>
                    <td><asp:Label ID="lbTitle" runat="server" Text="School Year:"></asp:Label></td>
                    <td>
                        <asp:DropDownList ID="dopSchYear" runat="server" AppendDataBoundItems="True" 
                            AutoPostBack="True" DataTextField="AcademicYear" DataValueField="YearID" 
                            Width="100px" OnSelectedIndexChanged="dopSchYear_SelectedIndexChanged">
                            <asp:ListItem Text="-" Value=""></asp:ListItem>
                        </asp:DropDownList>
                        <asp:RequiredFieldValidator ID="RequiredFieldValidator4" runat="server" 
                            ControlToValidate="dopSchYear" ErrorMessage="Required" 
                            ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                    </td>
                </tr>
                <tr>
                    <td><asp:Label ID="lblProg" runat="server" Text="Term Name:" /></td>
                    <td>
                         <asp:DropDownList ID="dopTerm" runat="server" AppendDataBoundItems="True" 
                             DataTextField="TermName" DataValueField="TermID" 
                            Width="100px">
                            <asp:ListItem Text="-" Value=""></asp:ListItem>
                        </asp:DropDownList>
                        <asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" 
                            ControlToValidate="dopTerm" ErrorMessage="Required" 
                            ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                    </td>
                </tr>
                <tr>
                <td></td>
                <td><asp:Button ID="btnGetFees" runat="server" Text="Get Payments" CssClass="button" 
                        ValidationGroup="Validator" OnClick="btnGetFees_Click" /> </td>
                </tr>                
                 </tbody>  
                                             
  </table>              
  <asp:GridView ID="grd" runat="server" AutoGenerateColumns="False" 
        DataKeyNames="TermID,ReceiptNo,PaymentType,Amount,PaymentDate,PaymentAs,Payee,CashierID,Balance,BankID,PaymentVoucher" 
        AllowPaging="True" OnPageIndexChanging="grd_PageIndexChanging" 
        OnSelectedIndexChanging="grd_SelectedIndexChanging">
            <Columns>
                                                                        <asp:CommandField ButtonType="Button" 
                                                                            ControlStyle-CssClass="button" SelectText="Print" ShowCancelButton="False" 
                                                                            ShowSelectButton="True" />
                                                                        <asp:TemplateField HeaderText="No">
                                                                            <ItemTemplate>
                                                                                <%#Convert.ToString((Container.DataItemIndex + 1))%>
                                                                            </ItemTemplate>
                                                                        </asp:TemplateField>
                                                                        <asp:BoundField DataField="ReceiptNo" HeaderText="Receipt No" />
                                                                        <asp:BoundField DataField="PaymentType" HeaderText="Payment Type" />
                                                                        <asp:BoundField DataField="Amount" HeaderText="Amount" />
                                                                        <asp:BoundField DataField="PaymentDate" HeaderText="PaymentDate" />
                                                                        <asp:BoundField DataField="PaymentAs" HeaderText="Payment As"  />
                                                                        <asp:BoundField DataField="Payee" HeaderText="Payed By" />
                                                                        <asp:BoundField DataField="CashierID" HeaderText="Cashier" />
                                                            </Columns>
    </asp:GridView>
   
 </asp:Panel>
</asp:Content>
