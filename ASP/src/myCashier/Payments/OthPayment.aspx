<%@ Page Title="Untitled Page" Language="VB" MasterPageFile="~/myCashier/iCash.master" AutoEventWireup="true" CodeBehind="OthPayment.aspx.vb" Inherits="myCashier_Payments_OthPayment" MaintainScrollPositionOnPostBack="true" %>
<%@ Register TagPrefix="BDP" Namespace="BasicFrame.WebControls" Assembly="BasicFrame.WebControls.BasicDatePicker"%>
<asp:Content ID="Content1" ContentPlaceHolderID="headContent" Runat="Server">
    <asp:HiddenField ID="hdnID" runat="server" />
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" Runat="Server">
    <table class="adminlist">
        <thead>
            <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" Text="Add New Payment"></asp:Label></th></tr>
            <tr><td colspan="2"><asp:Label runat="server" ID="lblinform" Text="Columns marked (*) are Required"/></td></tr>
        </thead>
          <tbody>
              <tr>
                <td> Amount:</td>
                <td>
                    <asp:TextBox runat="server" ID="txtPmtAmount" Width="100px"/>
                    <asp:RangeValidator ID="RangeValidator1" runat="server" ErrorMessage="RangeValidator" 
                        ControlToValidate="txtPmtAmount" MaximumValue="100000000" MinimumValue="0" Type="Double" ValidationGroup="Validator">*</asp:RangeValidator>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator3" runat="server" ControlToValidate="txtPmtAmount" 
                        ErrorMessage="Required" ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                       </td>
                 </tr>                   
                 <tr>
                 <td>Payment For </td>
                 <td>
                     <asp:DropDownList runat="server" ID="dopPaymentType" AppendDataBoundItems="true"  DataTextField="Type" DataValueField="TypeID" >               
                        <asp:ListItem Value="" Text="-Choose-" />
                      </asp:DropDownList>
                      <asp:RequiredFieldValidator ID="RequiredFieldValidator4" runat="server" ControlToValidate="dopPaymentType" 
                        ErrorMessage="Required" ValidationGroup="Validator">*</asp:RequiredFieldValidator></td>
                 </tr>
                 <tr>
                 <td>Description:</td>
                 <td>
                     <asp:TextBox runat="server" ID="txtPaymentAs" Text="" Width="250px" /> 
                 </tr>      
                 
                 <tr>
                    <td><asp:Label ID="lblBeginDate" runat="server" 
                            Text="Payment Date:"></asp:Label></td>
                    <td>
                        <BDP:BasicDatePicker ID="dbpPaymentDate" runat="server" 
                             DateFormat="ddd, d. MMMM (yyyy)" DisplayType="Both" AutoPostBack="True" 
                            onselectionchanged="dbpPaymentDate_SelectionChanged"></BDP:BasicDatePicker>
                        <asp:RequiredFieldValidator ID="RequiredFieldValidator6" runat="server" 
                            ControlToValidate="dbpPaymentDate" ErrorMessage="Required" 
                            ValidationGroup="Validator">*</asp:RequiredFieldValidator><asp:Label ID="lblDateError" 
                            runat="server" EnableViewState="false" ForeColor="#990000" Visible="True"></asp:Label>
                    </td>
                </tr>          
                </tbody>
        <tfoot>
            <tr>
                <td colspan="2">
                    <asp:Button runat="server" ID="btnSave" Text="Submit" CssClass="button" OnClick="btnSave_Click" ValidationGroup="Validator"/>
                    <input type="button" value="Cancel" onclick="self.location='../default.aspx'" class="button" />
                </td>
            </tr>
        </tfoot>
    </table>
    <p>&nbsp;</p>
    <asp:GridView ID="grd" runat="server" AutoGenerateColumns="False" DataKeyNames="PaymentID,TermID" AllowPaging="True" PageSize="20" 
        onpageindexchanging="grd_PageIndexChanging">
        <Columns>
            <asp:BoundField DataField="PaymentDate" HeaderText="Payment Date" DataFormatString="{0: ddd, d. MMMM (yyyy)}" />
            <asp:BoundField DataField="Amount" HeaderText="Amount" />
            <asp:TemplateField HeaderText="Payment Type">
                <ItemTemplate>
                    <%#Utilities.FieldNames.PaymentType(Eval("PaymentTypeID")) %>
                </ItemTemplate>
            </asp:TemplateField>
           
            <asp:BoundField DataField="CashierID" HeaderText="Cashier ID" />
            <asp:BoundField DataField="Descr" HeaderText="Descr" />
            <asp:BoundField DataField="ReceiptNo" HeaderText="Receipt No" />
           
        </Columns>
  </asp:GridView>
</asp:Content>
