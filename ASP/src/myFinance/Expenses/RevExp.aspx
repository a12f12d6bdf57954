<%@ Page Language="vb" MasterPageFile="~/myFinance/Finance.master" AutoEventWireup="true"
    CodeBehind="RevExp.aspx.vb" Inherits="myFinance_Expenses_RevExp" Title="Reverse Expenses" %>
<asp:Content ID="Content1" ContentPlaceHolderID="headContent" Runat="Server">
<asp:HiddenField ID="hdnID" runat="server" />
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" Runat="Server">
    <table class="adminform">
    <tr><td colspan="2"><div style="border:1px" >Fill Form to Select Records</div></td></tr>
    <tr>
<td style="width:60px" >Exp Type:</td><td> <asp:DropDownList ID="dopExpenseType" 
        runat="server" DataTextField="ExpenseType" DataValueField="ExpenseTypeID"></asp:DropDownList>
    <asp:RequiredFieldValidator ID="reqExp" runat="server" Display="Dynamic" 
          ErrorMessage="Select Expense type" ControlToValidate="dopExpenseType" 
          ValidationGroup="valGroup">*</asp:RequiredFieldValidator>
    </td>
    </tr>
    <tr>
    <td></td>
    
    <td align="right">
        <asp:Button ID="btnLoad" runat="server" Text="Load Expense" ValidationGroup="valGroup" onclick="btnLoad_Click" 
            CssClass="button"  />
    </td>
    </tr>
    </table>
    <p>&nbsp; </p>
     <asp:GridView ID="grd" runat="server"  DataKeyNames="ExpenseID,TermID"
           AutoGenerateColumns="False" onrowdeleting="grd_Reverse">
        <Columns>
           
         <asp:BoundField DataField="ExpenseDate" HeaderText="Expense Date" DataFormatString="{0: ddd, d. MMMM (yyyy)}" />
            <asp:BoundField DataField="Amount" HeaderText="Amount"  />
            <asp:BoundField DataField="ExpenseTypeID" HeaderText="Expense Type"  />
            <asp:BoundField DataField="CashierID" HeaderText="Cashier ID"  />
            <asp:BoundField DataField="Descr" HeaderText="Descr" />
              <asp:CommandField ShowDeleteButton="True" DeleteText="Reverse" />
        </Columns>
        </asp:GridView>
</asp:Content>
