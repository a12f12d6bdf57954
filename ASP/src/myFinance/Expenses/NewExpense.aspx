<%@ Page Language="vb" MasterPageFile="~/myFinance/Finance.master" AutoEventWireup="true"
    Inherits="myFinance_Expenses_NewExpense" CodeBehind="NewExpense.aspx.vb" MaintainScrollPositionOnPostBack="true" Title="Untitled Page" %>

<%@ Register TagPrefix="basicframe" Namespace="BasicFrame.WebControls" Assembly="BasicFrame.WebControls.BasicDatePicker" %>

<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="server">
    <asp:HiddenField ID="hdnID" runat="server" />
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="server">
    <table class="adminlist">
        <thead>
            <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" Text="Add New Expense" /></th></tr>
            <tr><td colspan="2"><asp:Label ID="lblinform" runat="server" Text="Columns marked (*) are Required"></asp:Label></td></tr>
        </thead>
          <tbody>
              <tr>
                <td> Amount:</td>
                <td>
                    <asp:TextBox ID="txtPmtAmount" runat="server" Width="100px"></asp:TextBox>
                    <asp:RangeValidator ID="RangeValidator1" runat="server" ErrorMessage="RangeValidator"
                        ControlToValidate="txtPmtAmount" MaximumValue="100000000" MinimumValue="0" Type="Double"
                        ValidationGroup="Validator">*</asp:RangeValidator>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator3" runat="server" 
                           ControlToValidate="txtPmtAmount" ErrorMessage="Required" 
                           ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                       </td>
                 </tr>                   
                 <tr>
                 <td>Expense For </td>
                 <td>
                     <asp:DropDownList ID="dopExpenseType" runat="server" AppendDataBoundItems="true" 
                           DataTextField="ExpenseType" DataValueField="ExpenseTypeID">
                         <asp:ListItem Text="-Choose-" Value=""></asp:ListItem>
                     </asp:DropDownList>
                      <asp:RequiredFieldValidator ID="RequiredFieldValidator4" runat="server" 
                           ControlToValidate="dopExpenseType" ErrorMessage="Required" 
                           ValidationGroup="Validator">*</asp:RequiredFieldValidator></td>
                 </tr>
                 <tr>
                 <td>Description:</td>
                 <td>
                     <asp:TextBox ID="txtPaymentAs" runat="server" TextMode="MultiLine" Width="260px" 
                           Text=""></asp:TextBox> 
                 </tr>       
                 <tr>
                 <td>Invoice No:</td>
                 <td>
                     <asp:TextBox ID="txtInvoiceNo" runat="server" Width="100px" Text=""></asp:TextBox> 
                 </tr>  
                 <tr>
                    <td><asp:Label ID="lblBeginDate" runat="server" Text="Payment Date:" /></td>
                    <td>
                        <basicframe:BasicDatePicker ID="dbpPaymentDate" runat="server" 
                            DateFormat="ddd, d. MMMM (yyyy)" DisplayType="DateTextDropDowns" />
                        <asp:RequiredFieldValidator ID="RequiredFieldValidator6" runat="server" 
                           ControlToValidate="dbpPaymentDate" ErrorMessage="Required" 
                           ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                    </td>
                </tr>          
                </tbody>
        <tfoot>
            <tr>
                <td colspan="2">
                    <asp:Button id="btnSave" runat="server" Text="Submit" 
                        CssClass="button" ValidationGroup="Validator" onclick="btnSave_Click" />
                    <input type="button" value="Cancel" onclick="self.location='default.aspx'" class="button" />
                </td>
            </tr>
        </tfoot>
    </table>
    <p>&nbsp;</p>
    <asp:GridView ID="grd" runat="server" AutoGenerateColumns="False" 
          DataKeyNames="ExpenseID,TermID" AllowPaging="true" PageSize="20" onPageIndexChanging="grd_PageIndexChanging">
        <Columns>
           <asp:BoundField DataField="ExpenseDate" HeaderText="Expense Date" DataFormatString="{0: ddd, d. MMMM (yyyy)}" />
           <asp:BoundField DataField="Amount" HeaderText="Amount" />
            <asp:TemplateField HeaderText="Expense Type">
                <ItemTemplate>
                    <%# VelveRia.Classes.Utilities.FieldNames.ExpenseType(Eval("ExpenseTypeID")) %>
                </ItemTemplate>
            </asp:TemplateField>
          
            <asp:BoundField DataField="CashierID" HeaderText="Cashier ID" />
                <asp:BoundField DataField="Descr" HeaderText="Descr" />
            <asp:BoundField DataField="InvoiceNo" HeaderText="InvoiceNo" />
        </Columns>
    </asp:GridView>
</asp:Content>
