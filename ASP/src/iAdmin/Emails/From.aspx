<%@ Page Title="Administrator: Email Sent from" Language="vb" MasterPageFile="~/iAdmin/Admin.master" CodeBehind="From.aspx.vb" Inherits="iAdmin_Emails_From" %>
<asp:Content ContentPlaceHolderID="headContent" runat="server">
</asp:Content>
<asp:Content ContentPlaceHolderID="mainContent" runat="server">
    <table class="adminlist">
        <tr>
            <th colspan="3">
                Setup iCampus Send Email Credentials
            </th>
        </tr>
        <tr>
            <td>Email to Send From:</td>
            <td>
                <asp:TextBox ID="txtEmail" runat="server" Width="250"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>Display Name:</td>
            <td>
                <asp:TextBox ID="txtDisplayName" runat="server" Width="250"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>Host/Smtp:</td>
            <td>
                <asp:TextBox ID="txtHostSmtp" runat="server" Width="250"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>Password:</td>
            <td>
                <asp:TextBox ID="txtPassword" runat="server" TextMode="Password"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>Enalbe SSL:</td>
            <td>
                <asp:RadioButtonList ID="radEnSSL" runat="server" RepeatDirection="Horizontal">
                    <asp:ListItem Text="Yes" Value="true" Selected="True"></asp:ListItem>
                    <asp:ListItem Text="No" Value="false"></asp:ListItem>
                </asp:RadioButtonList>
            </td>
        </tr>
        <tr>
            <td>Port:</td>
            <td>
                <asp:TextBox ID="txtPort" runat="server" Width="52"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td colspan="2" align="right">
                <asp:Button ID="btnSave" runat="server" Text="Save" CssClass="button" onclick="btnSave_Click"/>
                <input id="btCancel" type="button" value="Cancel" onclick="self.location='../Default.aspx'" class="button" />
            </td>
        </tr>
    </table>
</asp:Content>
