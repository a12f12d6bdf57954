<%@ Page Language="VB" MasterPageFile="~/myFund/iFund.master" CodeBehind="Default.aspx.vb" Inherits="myFund_Expense_Default" title="Untitled Page" %>
<asp:Content ID="Content2" ContentPlaceHolderID="headContent" Runat="Server">
    <asp:HiddenField ID="hdnID" runat="server" />
    <asp:HiddenField ID="hdnTermID" runat="server" />
</asp:Content>
<asp:Content ID="Content3" ContentPlaceHolderID="mainContent" Runat="Server">
    <table class="adminlist">
        <thead>
            <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" Text="Record New Expense" 
></asp:Label></th></tr>
            <tr><td colspan="2"><asp:Label ID="lblinform" runat="server" 
                    Text="Columns marked (*) are Required"></asp:Label></td></tr>
        </thead>
          <tbody>
              <tr>
                <td> Amount:</td>
                <td>
                    <asp:TextBox ID="txtPmtAmount" runat="server" Width="100px" 
></asp:TextBox>
                    <asp:RangeValidator ID="RangeValidator1" runat="server" 
                        ErrorMessage="RangeValidator" ControlToValidate="txtPmtAmount" 
                        MaximumValue="100000000" MinimumValue="0" Type="Double" 
                        ValidationGroup="Validator">*</asp:RangeValidator>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator3" runat="server" 
                        ControlToValidate="txtPmtAmount" ErrorMessage="Required" 
                        ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                       </td>
                 </tr>                   
                 <tr>
                 <td>Expense For: </td>
                 <td>
                     <asp:DropDownList ID="dopExpenseType" runat="server" 
                         AppendDataBoundItems="True" DataTextField="ExpenseType" 
                         DataValueField="ExpenseTypeID" 
>
                         <asp:ListItem Value="">-Choose-</asp:ListItem>
                     </asp:DropDownList>
                      <asp:RequiredFieldValidator ID="RequiredFieldValidator4" runat="server" 
                         ControlToValidate="dopExpenseType" ErrorMessage="Required" 
                         ValidationGroup="Validator">*</asp:RequiredFieldValidator></td>
                 </tr>
                 <tr>
                 <td>Description:</td>
                 <td>
                     <asp:TextBox ID="txtPaymentAs" runat="server" Text="" Width="250px" 
></asp:TextBox> 
                 </tr>       
                 <tr>
                 <td>Invoice No:</td>
                 <td>
                     <asp:TextBox ID="txtInvoiceNo" runat="server" Text="" Width="100px" 
></asp:TextBox> 
                 </tr>  
                 <tr>
                    <td><asp:Label ID="lblBeginDate" runat="server" Text="Payment Date:" 
></asp:Label></td>
                    <td>
                        <BasicFrame:BasicDatePicker ID="dbpPaymentDate" runat="server" 
                            DateFormat="ddd, d. MMMM (yyyy)" DisplayType="DropDownList" />
                        <asp:RequiredFieldValidator ID="RequiredFieldValidator6" runat="server" 
                            ControlToValidate="dbpPaymentDate" ErrorMessage="Required" 
                            ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                    </td>
                </tr>          
                </tbody>
        <tfoot>
            <tr>
                <td colspan="2">
                    <asp:Button ID="btnSave" runat="server" Text="Submit" CssClass="button" 
                        ValidationGroup="Validator" 
                        OnClick="btnSave_Click" />
                    <input type="button" value="Cancel" onclick="self.location='../default.aspx'" class="button" />
                </td>
            </tr>
        </tfoot>
    </table>
    <p>&nbsp;</p>
    <asp:GridView ID="grd" runat="server" AutoGenerateColumns="False" 
        DataKeyNames="ExpenseID,TermID" AllowPaging="True" PageSize="20" 
        OnPageIndexChanging="grd_PageIndexChanging" 
>
        <Columns>
            <asp:BoundField DataField="ExpenseDate" HeaderText="Expense Date" 
                DataFormatString="{0: ddd, d. MMMM (yyyy)}" />
            <asp:BoundField DataField="Amount" HeaderText="Amount" />
            <asp:TemplateField HeaderText="Expense Type">
                <ItemTemplate>
                    <%# VelveRia.Classes.Utilities.FieldNames.FundExpenseType(Eval("ExpenseTypeID")) %>
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="CashierID" HeaderText="Cashier ID" />
            <asp:BoundField DataField="Descr" HeaderText="Descr" />
            <asp:BoundField DataField="InvoiceNo" HeaderText="InvoiceNo" />
        </Columns>
    </asp:GridView>
</asp:Content>
