<%@ Page Title="Untitled Page" Language="vb" AutoEventWireup="true" MasterPageFile="~/myFund/iFund.master"
    CodeBehind="Reverse.aspx.vb" Inherits="myFund_Students_Reverse" %>

<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" runat="Server">
<script src="../../Scripts/Scripts.js" type="text/javascript"></script>
<asp:HiddenField ID="hdnID" runat="server" />
<asp:Panel ID="pnlError" runat="server" Visible="false">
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
                <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" Text="Reverse Student Fees Payment"></asp:Label></th>
                    </tr>
                <tr><td colspan="2"><asp:Label ID="lblinform" runat="server" Text="Please note: That only payments for current term can be reversed"></asp:Label></td>
                    </tr>
            </thead>
            
                <tr>
<td>Student ID</td>
<td>
<asp:TextBox ID="txtStudentID" runat="server"></asp:TextBox><asp:RequiredFieldValidator ControlToValidate="txtStudentID" ErrorMessage="Required"
ID="RequiredFieldValidator2" runat="server" ValidationGroup="Find">*</asp:RequiredFieldValidator>
<a href="javascript:popSecondaryLarge('/velveRia/myFund/Students/Search.aspx?lookup=Y')">
    Search</a>
<asp:Button ID="btnFind" runat="server" Text="Display" ValidationGroup="Find" 
        CssClass="button" Width="63" OnClick="btnFind_Click" />
</td>
</tr>   
<tr>
<td>Receipt No</td>
<td>
<asp:TextBox ID="txtReceiptNo" runat="server"></asp:TextBox><asp:RequiredFieldValidator ControlToValidate="txtReceiptNo" ErrorMessage="Required"
ID="RequiredFieldValidator3" runat="server" ValidationGroup="FindReceipt">*</asp:RequiredFieldValidator>

<asp:Button ID="btnFindReceipt" runat="server" Text="Find" ValidationGroup="FindReceipt" 
        CssClass="button" Width="63" OnClick="btnFindReceipt_Click" />
</td>
</tr> 
<tr><td colspan="2"></td></tr>
</table>
<asp:Panel ID="pnlDisplay" runat="server" Visible="false">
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
                    <asp:TextBox ID="txtName" ReadOnly="true" Width="238" runat="server"></asp:TextBox></td>
                 </tr>
                 <tr>
                    <td><asp:Label ID="lbTitle" runat="server" Text="School Year:"></asp:Label></td>
                    <td>
                        <asp:DropDownList runat="server" AutoPostBack="true" ID="dopSchYear" DataTextField="AcademicYear"
                            DataValueField="YearID" Width="100" Enabled="False" OnSelectedIndexChanged="dopSchYear_SelectedIndexChanged">
                        </asp:DropDownList>
                        <asp:RequiredFieldValidator ControlToValidate="dopSchYear" ErrorMessage="Required"
                            ID="RequiredFieldValidator4" runat="server" ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                    </td>
                </tr>
                <tr>
                    <td><asp:Label ID="lblProg" runat="server" Text="Term Name:"></asp:Label></td>
                    <td>
                         <asp:DropDownList runat="server" ID="dopTerm" DataTextField="TermName" Enabled="False"
                            DataValueField="TermID" Width="100"></asp:DropDownList>
                        <asp:RequiredFieldValidator ControlToValidate="dopTerm" ErrorMessage="Required"
                            ID="RequiredFieldValidator1" runat="server" ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                    </td>
                </tr>
                <tr>
                <td></td>
                <td><asp:Button ID="btnGetFees" runat="server" Text="Get Payments" 
                        CssClass="button" ValidationGroup="Validator" OnClick="btnGetFees_Click" /> </td>
                </tr>                
                 </tbody>  
                                             
  </table>              
  <asp:GridView ID="grd" runat="server" AutoGenerateColumns="False" DataKeyNames="TermID,ReceiptNo,PaymentType,Amount,PaymentDate,PaymentAs,Payee,CashierID,Balance"
      AllowPaging="True" OnPageIndexChanging="grd_PageIndexChanging"
      OnSelectedIndexChanging="grd_SelectedIndexChanging" OnRowDeleting="grd_RowDeleting">
            <Columns>
            <asp:TemplateField HeaderText="Reverse">
                <ItemTemplate>
                        <asp:LinkButton ID="lbtnDelete" runat="server" OnClientClick="return confirm('Sure you want to reverse this payment? This cannot be undone!')" CommandName="Delete">
                         <img src="/velveRia/images/delete.ico" alt="Release" />
                        </asp:LinkButton>
                    </ItemTemplate>
                </asp:TemplateField>

            <asp:TemplateField HeaderText="No" >
             <ItemTemplate>
                   <%# Convert.ToString(Container.DataItemIndex + 1)%>
                </ItemTemplate>
            </asp:TemplateField>

                <asp:BoundField DataField="ReceiptNo"  HeaderText="Receipt No"
                    ></asp:BoundField>

                   <asp:BoundField DataField="PaymentType"  HeaderText="Payment Type"
                    ></asp:BoundField>
                   <asp:BoundField DataField="Amount"  HeaderText="Amount"
                    ></asp:BoundField>
            <asp:BoundField DataField="PaymentDate" 
                    HeaderText="PaymentDate" ></asp:BoundField>
                <asp:BoundField DataField="PaymentAs"  HeaderText="Payment As"
                    ></asp:BoundField>
                <asp:BoundField DataField="Payee"   HeaderText="Payed By" ></asp:BoundField>
                <asp:BoundField DataField="CashierID"  HeaderText="Cashier"></asp:BoundField>
            </Columns>
            
        </asp:GridView>
   
 </asp:Panel>
</asp:Content>
