<%@ Page MaintainScrollPositionOnPostback="true" Language="vb" CodeBehind="OtherPayments.aspx.vb" Inherits="myFinance_OtherPayments_OtherPayments" MasterPageFile="~/myFinance/Finance.master" Title="Untitled Page" %>

<%@ Register Assembly="BasicFrame.WebControls.BasicDatePicker" Namespace="BasicFrame.WebControls" TagPrefix="asp" %>
<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="server">
    <asp:HiddenField ID="hdnID" runat="server" />
    <asp:HiddenField ID="hdnTermID" runat="server" />
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="server">
    <table class="adminlist">
        <thead>
            <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" Text="Add New Payment" ></asp:Label></th></tr>
            <tr><td colspan="2"><asp:Label ID="lblinform" runat="server" Text="Columns marked (*) are Required" ></asp:Label></td></tr>
        </thead>
          <tbody>
              <tr>
                <td> Amount:</td>
                <td>
                    <asp:TextBox ID="txtPmtAmount" Width="100px" runat="server"></asp:TextBox>
                    <asp:RangeValidator ID="RangeValidator1" runat="server" ControlToValidate="txtPmtAmount" 
                        ErrorMessage="RangeValidator" MaximumValue="100000000" MinimumValue="0" 
                        Type="Double" ValidationGroup="Validator">*</asp:RangeValidator>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator3" runat="server" 
                        ControlToValidate="txtPmtAmount" ErrorMessage="Required" 
                        ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                       </td>
                 </tr>                   
                 <tr>
                 <td>Payment For </td>
                 <td>
                     <asp:DropDownList ID="dopPaymentType" AppendDataBoundItems="true" 
                         DataTextField="Type" DataValueField="TypeID" AutoPostBack="true" runat="server" 
                         onselectedindexchanged="dopPaymentType_SelectedIndexChanged">
                     <asp:ListItem Text="-Choose-" Value=""></asp:ListItem>
                     </asp:DropDownList>
                      <asp:RequiredFieldValidator ID="RequiredFieldValidator4" runat="server" 
                          ControlToValidate="dopPaymentType" ErrorMessage="Required" 
                          ValidationGroup="Validator">*</asp:RequiredFieldValidator></td>
                 </tr>
                 <tr>
                 <td>Description:</td>
                 <td>
                     <asp:TextBox ID="txtPaymentAs" Text="" Width="300px" runat="server"></asp:TextBox> 
                 </tr>      
                 
                 <tr>
                    <td><asp:Label ID="lblBeginDate" runat="server" Text="Payment Date:"></asp:Label></td>
                    <td>
                        <asp:BasicDatePicker ID="dbpPaymentDate" 
                            DateFormat="ddd, d. MMMM (yyyy)"  DisplayType="MonthSelector" 
                            AutoPostBack="true" runat="server" onselectionchanged="dbpPaymentDate_SelectionChanged" >
                        </asp:BasicDatePicker>
                        <asp:RequiredFieldValidator ID="RequiredFieldValidator6" runat="server" 
                            ControlToValidate="dbpPaymentDate" ErrorMessage="Required" 
                            ValidationGroup="Validator">*</asp:RequiredFieldValidator><asp:Label ID="lblDateError" 
                            runat="server" ForeColor="#990000" EnableViewState="false" Visible="true" ></asp:Label>
                    </td>
                </tr>          
                </tbody>
        <tfoot>
            <tr>
                <td colspan="2">
                    <asp:Button CssClass="button" ID="btnSave" runat="server" onclick="btnSave_Click" Text="Submit" 
                        ValidationGroup="Validator"  />
                    <input type="button" value="Cancel" onclick="self.location='default.aspx'" class="button" />
                </td>
            </tr>
        </tfoot>
    </table>
    <p>&nbsp;</p>
    <asp:GridView ID="grd" AutoGenerateColumns="False" AllowPaging="True" 
        PageSize="20" DataKeyNames="PaymentID,ReceiptNo,Descr,PaymentTypeID,TermID,CashierID,PaymentDate,Amount" 
        runat="server" onpageindexchanging="grd_PageIndexChanging" 
        onselectedindexchanging="grd_SelectedIndexChanging">
       <Columns>
                  <asp:CommandField ButtonType="Button" SelectText="Print" 
              ShowCancelButton="False" ShowSelectButton="True">
                  <ControlStyle CssClass="button" />
                  </asp:CommandField>
            
                  <asp:BoundField DataField="PaymentDate" HeaderText="Payment Date" 
                      DataFormatString="{0: ddd, d. MMMM (yyyy)}" />
                  <asp:BoundField DataField="Amount" HeaderText="Amount" />
                  <asp:TemplateField HeaderText="Payment Type">
                        <ItemTemplate>
                            <%#VelveRia.Classes.Utilities.FieldNames.PaymentType(Eval("PaymentTypeID"))%>
                        </ItemTemplate>
                    </asp:TemplateField>
                  <asp:BoundField DataField="CashierID" HeaderText="Cashier ID" />
                  <asp:BoundField DataField="Descr" HeaderText="Descr" />
                  <asp:BoundField DataField="ReceiptNo" HeaderText="Receipt No" />
                  <asp:TemplateField HeaderText="Term">
                     <ItemTemplate>
                            <%#VelveRia.Classes.Utilities.FieldNames.TermName(Eval("TermID"))%>
                        </ItemTemplate>
                    </asp:TemplateField>
</Columns>
    </asp:GridView>
</asp:Content>
