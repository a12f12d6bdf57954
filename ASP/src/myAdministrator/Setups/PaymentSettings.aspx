<%@ Page Title="Untitled Page" Language="VB" CodeBehind="PaymentSettings.aspx.vb" Inherits="myAdministrator_Setups_PaymentSettings"
    MasterPageFile="~/myAdministrator/iAdmin.master" %>

<asp:Content runat="server" ContentPlaceHolderID="headContent">
    <asp:ScriptManager ID="ScriptManager1" runat="server">
    </asp:ScriptManager>
    <asp:HiddenField ID="hdnID" runat="server" />
</asp:Content>


<asp:Content runat="server" ContentPlaceHolderID="mainContent">
    <table class="adminlist">
        <thead>
            <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" Text="Payment Date Settings"></asp:Label></th></tr>
            <tr><td colspan="2"><asp:Label runat="server" ID="lblinform" Text ="Columns marked (*) are Required"></asp:Label></td></tr>
        </thead>
        <tbody> 
        <tr>
                    <td><asp:Label ID="lbTitle" runat="server" Text="Allow Backward Date?:"></asp:Label></td>
                    <td>
                        <asp:RadioButtonList ID="radAllowBackward" runat="server" RepeatDirection="Horizontal">
                        <asp:ListItem Text="Yes" Value="true" />
                        <asp:ListItem Text="No" Selected="true" Value="false"/>
                        </asp:RadioButtonList>
                    </td>
                </tr>          
            <tr>
                <td><asp:Label runat="server" ID="Label1" Text="Allow Future Date?:" ></asp:Label></td>
                    <td>
                        <asp:RadioButtonList ID="radAllowFuture" runat="server" RepeatDirection="Horizontal">
                            <asp:ListItem Text="Yes" Value="true" />
                            <asp:ListItem Text="No" Selected="true" Value="false" />
                        </asp:RadioButtonList>
                    </td>
            </tr>            
            <tr>
                <td colspan="2">&nbsp;</td>
            </tr>
        </tbody>
        <tfoot>
            <tr>
                <td colspan="2">
                    <asp:Button ID="btnSave" runat="server" Text="Save" CssClass="button" ValidationGroup="Validator" 
                        onclick="btnSave_Click" />
                    <input type="button" value="Cancel" onclick="self.location='default.aspx'" class="button" />
                </td>
            </tr>
        </tfoot>
    </table>    
</asp:Content>
