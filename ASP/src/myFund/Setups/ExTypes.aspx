<%@ Page Title="Untitled Page" Language="VB" MasterPageFile="~/myFund/iFund.master" AutoEventWireup="true" CodeBehind="ExTypes.aspx.vb" Inherits="myFund_Setups_ExTypes" %>

<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="server">
    <asp:HiddenField ID="hdnID" runat="server" />
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="server">
    <table class="adminlist">
        <thead>
            <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" Text="Fund Expense Types Setup" /></th></tr>
            <tr><td colspan="2"><asp:Label ID="lblinform" runat="server" Text="Columns marked (*) are Required" /></td></tr>
        </thead>
        <tbody>
            <tr>
                <td><asp:Label ID="lbTitle" runat="server" Text="Expense Type:" /></td>
                <td>
                    <asp:TextBox ID="txtType" runat="server" Width="200px" />
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" 
                        ErrorMessage="RequiredFieldValidator" ControlToValidate="txtType" 
                        ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                </td>
            </tr>
            <tr>
                <td colspan="2">&nbsp;</td>
            </tr>
        </tbody>
        <tfoot>
            <tr>
                <td colspan="2">
                    <asp:Button ID="btnSave" runat="server" Text="Save" CssClass="button" 
                        onclick="btnSave_Click" ValidationGroup="Validator" />
                    <input type="button" value="Cancel" onclick="self.location='default.aspx'" class="button" />
                </td>
            </tr>
        </tfoot>
    </table>
    <p>&nbsp;</p>
    <asp:GridView ID="grd" runat="server" AutoGenerateColumns="False" 
        DataKeyNames="ExpenseTypeID" AllowPaging="True" PageSize="25" 
        onrowdeleting="grd_Delete" onpageindexchanging="grd_PageIndexChanging">
        <Columns>
            <asp:BoundField DataField="ExpenseTypeID" HeaderText="ID" />
            <asp:BoundField DataField="ExpenseType" HeaderText="Expense Type" />
            <asp:TemplateField>
                <ItemTemplate>
                <a href="ExTypes.aspx?sID=<%# Eval("SchoolID") %>&ID=<%# Eval("ExpenseTypeID") %>">
                <img src="/velveRia/images/pencil-icon.gif" alt="Edit" />
                </a>
              </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Delete">
                <ItemTemplate>
                    <asp:LinkButton ID="lbtnDelete" OnClientClick="return confirm('Sure you want to delete this?')" CommandName="Delete" runat="server">
                     <img src="/velveRia/images/delete-icon.gif" alt="Delete" />
                    </asp:LinkButton>
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
</asp:Content>
