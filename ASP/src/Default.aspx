<%@ Page Language="VB" MasterPageFile="~/iUserLog/iLog.master" AutoEventWireup="true" CodeBehind="Default.aspx.vb" Inherits="_Default" Title="velveRia - Login | Valbeto (GH) Systems" %>

<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" Runat="Server">
    <table cellpadding="0" style="height:100%">
        <tr>
            <td align="right" style="width: 95px">
                <asp:Label ID="UserNameLabel" runat="server" AssociatedControlID="UserName">User ID:</asp:Label></td>
            <td style="width: 185px">
                <asp:TextBox ID="UserName" runat="server"></asp:TextBox>
                <asp:RequiredFieldValidator ID="UserNameRequired" runat="server" 
                    ControlToValidate="UserName" ErrorMessage="User Name is required." 
                    ToolTip="User Name is required." ValidationGroup="iSchoolStart">*</asp:RequiredFieldValidator>
            </td>
        </tr>
        <tr>
            <td align="center" colspan="2" style="border:0px;">
                <asp:Button ID="btnNext" runat="server" CssClass="button" Text="Next" 
                    ValidationGroup="iSchoolStart" onclick="btnNext_Click" />
            </td>
        </tr>
    </table>
</asp:Content>
