<%@ Page Title="Administrator: Email Sent to" Language="vb" MasterPageFile="~/iAdmin/Admin.master" CodeBehind="EmailTo.aspx.vb" Inherits="iAdmin_Emails_EmailTo" %>
<asp:Content ContentPlaceHolderID="headContent" runat="server">

</asp:Content>
<asp:Content ContentPlaceHolderID="mainContent" runat="server">
    <table class="adminlist" >
        <tr>
            <th colspan="2" >
                Setup iCampus Recieve Email Credentials
            </th>
        </tr>
        <tr>
            <td>Select Account Type:</td>
            <td>
                <asp:DropDownList ID="dopAccountType" runat="server" 
                    OnSelectedIndexChanged="dopAccountType_SelectedIndexChanged" 
                    AutoPostBack="True">
                    <asp:ListItem Value="btnPardon">Pardon</asp:ListItem>
                    <asp:ListItem Value="btnResit">Resit Permit</asp:ListItem>
                    <asp:ListItem Value="btnWithhold">Withhold Results</asp:ListItem>
                </asp:DropDownList>
            </td>
        </tr>
        <tr>
            <td>Email to Recieve Mail: (<i>Personal Email</i>)</td>
            <td>
                <asp:TextBox ID="txtEmail" runat="server" Width="250"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>Email to Recieve Mail:(<i>Institutional Email</i>)</td>
            <td>
                <asp:TextBox ID="txtInstEmail" runat="server" Width="250"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>Description:</td>
            <td>
                <asp:TextBox ID="txtDescribe" runat="server" Width="250"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td colspan="2" align="right">
                <asp:Button ID="btnSave" runat="server" Text="Save" CssClass="button" 
                    onclick="btnSave_Click" />
                <input id="btCancel" type="button" value="Cancel" onclick="self.location='../Default.aspx'" 
                    class="button" />
            </td>
        </tr>
    </table>
</asp:Content>
