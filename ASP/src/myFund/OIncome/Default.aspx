<%@ page title="Other Income: velveRia" language="VB" masterpagefile="~/myFund/iFund.master" autoeventwireup="true" CodeBehind="Default.aspx.vb" inherits="myFund_OIncome_Default" theme="Default" enableEventValidation="false" %>

<%@ Register Assembly="BasicFrame.WebControls.BasicDatePicker" Namespace="BasicFrame.WebControls" TagPrefix="basic" %>

<asp:content id="Content1" contentplaceholderid="mainContent" runat="Server">
    <div class="content">
        <asp:HiddenField ID="hdnID" runat="server" />
        <asp:HiddenField ID="hdnTermID" runat="server" />
        <asp:Label ID="lbTable" runat="server" CssClass="title" Text="Other Income"></asp:Label><br /><br />
        <asp:Label runat="server" ID="lblinform" />
            <table>
                <tr>
                    <td>Amount:</td>
                    <td>
                        <asp:TextBox runat="server" ID="txtPmtAmount" AutoPostBack="true" Width="70%" ToolTip="Amount Paid" />
                        <asp:RangeValidator ID="RangeValidator1" ValidationGroup="save" runat="server" ErrorMessage="Positive values only" ControlToValidate="txtPmtAmount" MaximumValue="400000000" MinimumValue="1" Type="Currency">*</asp:RangeValidator>
                        <asp:RequiredFieldValidator ID="RequiredFieldValidator3" ValidationGroup="save" runat="server" ErrorMessage="Amount required" ControlToValidate="txtPmtAmount">*</asp:RequiredFieldValidator>
                    </td>
                </tr>
                <tr>
                    <td>Category:</td><td><asp:DropDownList runat="server" ID="dopPaymentType" DataTextField="Type" DataValueField="TypeID" Width="80%" ToolTip="Payment Type" AutoPostBack="true" CssClass="combo_general" 
                                OnSelectedIndexChanged="dopPaymentType_SelectedIndexChanged" /><asp:RequiredFieldValidator ID="RequiredFieldValidator4" ValidationGroup="save" runat="server" 
                                ErrorMessage="Select payment type" ControlToValidate="dopPaymentType">*</asp:RequiredFieldValidator></td>
                </tr>
                <tr>
                    <td>Paid As: </td><td><asp:TextBox ID="txtPaymentAs" runat="server" Width="80%"></asp:TextBox></td>
                </tr>
                <tr>
                    <td>Pmnt Date: </td><td><asp:Label ID="lblBeginDate" runat="server" Visible="false"></asp:Label>
                            <basic:BasicDatePicker ID="dbpPaymentDate" runat="server" DateFormat="dd-MMM-yyyy" Width="43%" 
                                OnSelectionChanged = "dbpPaymentDate_SelectionChanged" />
                            <asp:RequiredFieldValidator ID="RequiredFieldValidator6" ValidationGroup="save" runat="server" ControlToValidate="dbpPaymentDate" 
                            ErrorMessage="Payment Date required">*</asp:RequiredFieldValidator>
                        <asp:Label runat="server" ID="lblDateError" ForeColor="Red" />
                    </td>
                </tr>
                <tr>
                    <td colspan="2" align="right" ><asp:Button runat="server" ID="btnSave" ValidationGroup="save" Text="Save" width="25%" OnClick="btnSave_Click" /></td>
                </tr>
            </table>
        
        <asp:GridView ID="grd" runat="server" DataKeyNames="PaymentID,ReceiptNo,Descr,PaymentTypeID,TermID,CashierID,PaymentDate,Amount"
                                AllowPaging="True" PageSize = "15" Width="100%" CellPadding="1" 
                                AutoGenerateColumns="False"  
            EnableModelValidation="True" OnPageIndexChanging="grd_PageIndexChanging" 
            OnSelectedIndexChanging="grd_SelectedIndexChanging" Font-Size="Smaller" 
            Caption="Other Income" CaptionAlign="Left" AllowSorting="True" 
            CssClass="mGrid" PagerStyle-CssClass="footPager" AlternatingRowStyle-CssClass="Alt" 
            FooterStyle-CssClass="foot" HeaderStyle-CssClass="HeaderGrid" 
            GridLines="None" BorderColor="White">
                                <PagerStyle CssClass="footPager" />
                                <Columns>

                                    <asp:BoundField DataField="PaymentDate" DataFormatString="{0:dd-MMM-yyyy}" HtmlEncode="False" HeaderText="Pmt Date" 
                                        SortExpression="PaymentDate" ItemStyle-Width = "12%" />
                                    
                                    <asp:BoundField DataField="ReceiptNo" HeaderText="Receipt No." 
                                        SortExpression="ReceiptNo" ItemStyle-Width = "15%" />
                                    
                                    <asp:BoundField DataField="Descr" HeaderText="Paid By/From" 
                                        SortExpression="Descr"  ItemStyle-Width="30%" />
                                                    
                                    <asp:TemplateField HeaderText="Pmt Type" 
                                        SortExpression="PaymentTypeID" ItemStyle-Width = "15%">
                                        <ItemTemplate><%# VelveRia.Classes.Utilities.FieldNames.IncomeType(Eval("PaymentTypeID")) %></ItemTemplate>
                                    </asp:TemplateField>
                                    
                                    <asp:BoundField DataField="Amount" HeaderText="Amount(GHS)" 
                                        SortExpression="Amount" DataFormatString="{0:#,##0.00}" ItemStyle-Width="13%" 
                                        ItemStyle-HorizontalAlign="Right" >
<ItemStyle HorizontalAlign="Right" Width="13%"></ItemStyle>
                                    </asp:BoundField>
                                    <asp:CommandField ButtonType="Button" HeaderText="View" ShowSelectButton="True" SelectText="Receipt" ItemStyle-Width = "6%" ControlStyle-Width = "100%">
                                    <ControlStyle Width="100%"></ControlStyle>

<ItemStyle Width="6%"></ItemStyle>
                                    </asp:CommandField>
                                </Columns>
                            </asp:GridView>
    </div>
</asp:content>
