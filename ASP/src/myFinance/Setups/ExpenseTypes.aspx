<%@ Page Language="vb" AutoEventWireup="true" MasterPageFile="~/myFinance/Finance.master" CodeBehind="ExpenseTypes.aspx.vb" Inherits="myFinance_Setups_ExpenseTypes" Title="Untitled Page" MaintainScrollPositionOnPostBack="true" %>

<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="server">
    <asp:HiddenField ID="hdnID" runat="server" />

</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="server">
    <table class="adminlist">
        <thead>
            <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" Text="Expense Types Setup" ></asp:Label></th></tr>            
            <tr><td colspan="2"><asp:Label ID="lblinform" runat="server" Text="Columns marked (*) are Required"></asp:Label></td></tr>
        </thead>
        <tbody>
            <tr>
                <td><asp:Label ID="lbTitle" runat="server" Text="Expense Type"></asp:Label></td>
                <td>
                    <asp:TextBox ID="txtType" runat="server"></asp:TextBox>                    
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" ControlToValidate="txtType"
                        ErrorMessage="Required" ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                    <asp:Button ID="btnSave" runat="server" Text="Save" CssClass="button" OnClick="btnSave_Click" ValidationGroup="Validator" />
                    <input type="button" value="Cancel" onclick="self.location='default.aspx'" class="button" />
                </td>
            </tr>
        </tfoot>
    </table>
    <p>&nbsp;</p>
    <asp:GridView ID="grd" runat="server" AllowPaging="true" PageSize="25" AutoGenerateColumns="false" DataKeyNames="ExpenseTypeID" OnRowDeleting="grd_Delete" OnRowCreated="grd_OnRow" OnPageIndexChanging="grd_PageIndexChanging">
        <Columns>
            <asp:BoundField DataField="ExpenseType" HeaderText="Expense Type" />
            <asp:TemplateField HeaderText="Edit">
                <ItemTemplate>
                <a href="ExpenseTypes.aspx?ID=<%# Convert.ToString(Eval("ExpenseTypeID")) %>">
                <img src="/velveRia/images/pencil-icon.gif" alt="Edit" />
                </a>
              </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Delete">
                <ItemTemplate>
                    <asp:LinkButton ID="lbtnDelete" runat="server" OnClientClick="return confirm('Sure you want to delete this?')" CommandName="Delete">
                     <img src="/velveRia/images/delete-icon.gif" alt="Delete" />
                    </asp:LinkButton>
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
</asp:Content>
