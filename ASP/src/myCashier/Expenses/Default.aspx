<%@ Page Title="Untitled Page" Language="VB" MasterPageFile="~/myCashier/iCash.master" AutoEventWireup="true"
    CodeBehind="Default.aspx.vb" Inherits="myCashier_Expenses_Default" %>

<%@ Register Assembly="BasicFrame.WebControls.BasicDatePicker" Namespace="BasicFrame.WebControls"
    TagPrefix="BDP" %>
<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="Server">
    <asp:HiddenField ID="hdnID" runat="server" />
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="Server">
    <table class="adminlist">
        <thead>
            <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" Text="Add New Expense"></asp:Label></th></tr>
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
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator3" runat="server" ControlToValidate="txtPmtAmount"
                        ErrorMessage="Required" ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                       </td>
                 </tr>                   
                 <tr>
                 <td>Expense For </td>
                 <td>
                     <asp:DropDownList ID="dopExpenseType" runat="server" AppendDataBoundItems="True" 
                         DataTextField="ExpenseType" DataValueField="ExpenseTypeID">
                          <asp:ListItem Text="-Choose-" Value=""></asp:ListItem>
                     </asp:DropDownList>
                      <asp:RequiredFieldValidator ID="RequiredFieldValidator4" runat="server" ControlToValidate="dopExpenseType"
                        ErrorMessage="Required" ValidationGroup="Validator">*</asp:RequiredFieldValidator></td>
                 </tr>
                 <tr>
                 <td>Description:</td>
                 <td>
                     <asp:TextBox ID="txtPaymentAs" runat="server" Text="" Width="250px"></asp:TextBox> 
                 </tr>       
                 <tr>
                 <td>Invoice No:</td>
                 <td>
                     <asp:TextBox ID="txtInvoiceNo" runat="server" Text="" Width="100px"></asp:TextBox> 
                 </tr>  
                 <tr>
                    <td><asp:Label ID="lblBeginDate" runat="server" 
                            Text="Payment Date:"></asp:Label></td>
                    <td>
                        <BDP:BasicDatePicker ID="dbpPaymentDate" runat="server" 
                            DateFormat="ddd, d. MMMM (yyyy)" DisplayType="DateOnly" />
                        <asp:RequiredFieldValidator ID="RequiredFieldValidator6" runat="server" ControlToValidate="dbpPaymentDate"
                        ErrorMessage="Required" ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                    </td>
                </tr>          
                </tbody>
        <tfoot>
            <tr>
                <td colspan="2">
                    <asp:Button ID="btnSave" runat="server" Text="Submit" CssClass="button" 
                        ValidationGroup="Validator" OnClick="btnSave_Click" />
                    <input type="button" value="Cancel" onclick="self.location='../default.aspx'" class="button" />
                </td>
            </tr>
        </tfoot>
    </table>
    <p>&nbsp;</p>
    <asp:GridView ID="grd" runat="server" AutoGenerateColumns="False" DataKeyNames="ExpenseID, TermID"
        AllowPaging="True" PageSize="20" OnPageIndexChanging="grd_PageIndexChanging">
        <Columns>
            <asp:BoundField DataField="ExpenseDate" HeaderText="Expense Date" DataFormatString="{0: ddd, d. MMMM (yyyy)}" />
            <asp:BoundField DataField="Amount" HeaderText="Amount"></asp:BoundField>
            <asp:TemplateField HeaderText="Expense Type">
                <ItemTemplate>
                    <%#  VelveRia.Classes.Utilities.FieldNames.ExpenseType(Eval("ExpenseTypeID"))%>
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="CashierID" HeaderText="Cashier ID"></asp:BoundField>
            <asp:BoundField DataField="Descr" HeaderText="Descr"></asp:BoundField>
            <asp:BoundField DataField="InvoiceNo" HeaderText="InvoiceNo"></asp:BoundField>
        </Columns>
    </asp:GridView>
</asp:Content>
