<%@ Page Title="Untitled Page" Language="vb" AutoEventWireup="true" 
    MasterPageFile="~/myFinance/Finance.master" CodeBehind="BillInfo.aspx.vb" Inherits="myFinance_Setups_BillInfo" %>

<asp:Content ID="Content1" ContentPlaceHolderID="headContent" Runat="Server">
    <asp:ScriptManager ID ="ScriptManager1" runat="Server" />
    <asp:HiddenField ID="hdnID" runat="server" />
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" Runat="Server">

    <table class="adminlist">
        <thead>
            <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" Text="Additional Bill Information" ></asp:Label></th></tr>            
            <tr><td colspan="2"><asp:Label ID="lblinform" runat="server" Text="Columns marked (*) are Required"></asp:Label></td></tr>
        </thead>
        <tbody>
            <tr>
                <td><asp:Label ID="lblName" runat="server" Text="Text"></asp:Label></td>
                <td>
                    <asp:TextBox ID="txtName" runat="server" Width="560px" Height="101px" 
                        TextMode="MultiLine"></asp:TextBox><asp:Button ID="btnSave" runat="server" 
                        CssClass="button" Text="Save" onclick="btnSave_Click" 
                        ValidationGroup="Validator" />
                    <input type="button" value="Cancel" onclick="self.location='default.aspx'" class="button" />
                </td>
            </tr>
        </tfoot>
    </table>    

</asp:Content>
