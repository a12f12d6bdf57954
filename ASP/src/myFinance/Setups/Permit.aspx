<%@ Page Title="Untitled Page" Language="vb" AutoEventWireup="true" MasterPageFile="~/myFinance/Finance.master" CodeBehind="Permit.aspx.vb" Inherits="myFinance_Setups_Permit" %>
<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" runat="server">
<asp:HiddenField ID="hdnID" runat="server" />
    <table class="adminlist">
            <thead>
                <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" Text="Permit Setup"></asp:Label></th></tr>
                <tr><td colspan="2"><asp:Label ID="lblinform" runat="server" 
                        Text="By Default, the system do not print permit for fees < 100%"></asp:Label></td></tr>
            </thead>
            <tbody>
                <tr>
                    <td><asp:Label ID="lbTitle" runat="server" Text="Percentage:"></asp:Label></td>
                    <td>
                        <asp:TextBox ID="txtPercentage" runat="server" Width="80px"></asp:TextBox>
                        <asp:RequiredFieldValidator ID="RequiredFieldValidator3" runat="server" 
                            ControlToValidate="txtPercentage" ErrorMessage="Required" 
                            ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                            <asp:RangeValidator ID="RangeValidator1" runat="server" ErrorMessage="Required" 
                                MaximumValue="100" MinimumValue="0" Type="Double" ValidationGroup="Validator" 
                                ControlToValidate="txtPercentage">*</asp:RangeValidator>
                    </td>
                </tr>                
                <tr>
                    <td><asp:Label ID="lblBeginDate" runat="server" Text="Expiry Date:"></asp:Label></td>
                    <td>
                        <basic:BasicDatePicker ID="dpExpiry" runat="server" 
                            DisplayType="TextAndImage" DateFormat="ddd, d. MMMM (yyyy)"></basic:BasicDatePicker>
                        <asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" ErrorMessage="Required" 
                            ValidationGroup="Validator" ControlToValidate="dpExpiry">*</asp:RequiredFieldValidator>                        
                    </td>
                </tr>
            </tbody>
            <tfoot>
                <tr>
                        <td colspan="2">
                            <asp:Button ID="btnSave" runat="server" CssClass="button" Text="Save" 
                                ValidationGroup="Validator" onclick="btnSave_Click" />
                        <input type="button" value="Cancel" onclick="self.location='default.aspx'" class="button" />
                    </td>
                </tr>
            </tfoot>
        </table>      
</asp:Content>
