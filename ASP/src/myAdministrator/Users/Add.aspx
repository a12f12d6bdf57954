<%@ Page Title="Administrator: Add User" Language="VB" MasterPageFile="~/myAdministrator/iAdmin.master" CodeBehind="Add.aspx.vb" Inherits="myAdministrator_Users_Add" %>

<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" runat="server">
    <table class="admintable">
            <tr>
                <th colspan="2">
                    Create a New User Account</th>
            </tr>
            <tr>
                <td align="right">
                    <asp:Label ID="UserNameLabel" runat="server" AssociatedControlID="UserName">User Name:</asp:Label></td>
                <td style="width: 265px" align="left">
                    <asp:TextBox ID="UserName" runat="server"></asp:TextBox>
                    <asp:RequiredFieldValidator ID="UserNameRequired" runat="server" ControlToValidate="UserName"
                        ErrorMessage="User ID is required." ToolTip="User ID is required." ValidationGroup="CreateUser">*</asp:RequiredFieldValidator>
                </td>
            </tr>
            <tr>
                <td align="right">
                    <asp:Label ID="FullNameLable" runat="server" AssociatedControlID="UserName">Full Name:</asp:Label></td>
                <td style="width: 265px" align="left">
                    <asp:TextBox ID="FullName" runat="server" Width="232px"></asp:TextBox>
                    <asp:RequiredFieldValidator ID="FullNameRequired" runat="server" ControlToValidate="FullName"
                        ErrorMessage="Full Name of User is required." ToolTip="Full Name of User is required." ValidationGroup="CreateUser">*</asp:RequiredFieldValidator>
                </td>
            </tr>
            <tr>
                <td align="right">
                    <asp:Label ID="PasswordLabel" runat="server" AssociatedControlID="Password">Password:</asp:Label></td>
                <td style="width: 265px" align="left">
                    <asp:TextBox ID="Password" runat="server" TextMode="Password"></asp:TextBox>
                    <asp:RequiredFieldValidator ID="PasswordRequired" runat="server" ControlToValidate="Password"
                        ErrorMessage="Password is required." ToolTip="Password is required." ValidationGroup="CreateUser">*</asp:RequiredFieldValidator>
                </td>
            </tr>
            <tr>
                <td align="right">
                    <asp:Label ID="ConfirmPasswordLabel" runat="server" AssociatedControlID="ConfirmPassword">Confirm Password:</asp:Label></td>
                <td style="width: 265px" align="left">
                    <asp:TextBox ID="ConfirmPassword" runat="server" TextMode="Password"></asp:TextBox>
                    <asp:RequiredFieldValidator ID="ConfirmPasswordRequired" runat="server" ControlToValidate="ConfirmPassword"
                        ErrorMessage="Confirm Password is required." ToolTip="Confirm Password is required."
                        ValidationGroup="CreateUser">*</asp:RequiredFieldValidator>
                </td>
            </tr>
            <tr>
                <td align="right">
                    <asp:Label ID="EmailLabel" runat="server" AssociatedControlID="Email">E-mail:</asp:Label></td>
                <td style="width: 265px" align="left">
                    <asp:TextBox ID="Email" runat="server"></asp:TextBox>
                    <asp:RequiredFieldValidator ID="EmailRequired" runat="server" ControlToValidate="Email"
                        ErrorMessage="E-mail is required." ToolTip="E-mail is required." ValidationGroup="CreateUser">*</asp:RequiredFieldValidator>
                </td>
            </tr>
            <tr>
                <td align="right">
                    <asp:Label ID="ProfileLabel" runat="server" AssociatedControlID="drpProfile">User Profile:</asp:Label></td>
                <td style="width: 265px" align="left">
                    <asp:DropDownList ID="drpProfile" runat="server" 
                        Width="176px" DataTextField="ProfileName" DataValueField="ProfileID" 
                        AppendDataBoundItems="True">
                    <asp:ListItem Text="..." ></asp:ListItem>
                    </asp:DropDownList>
                    <asp:RequiredFieldValidator ID="ProfileRequired" runat="server" ControlToValidate="drpProfile"
                        InitialValue="..." ErrorMessage="User Profile is Required." 
                        ToolTip="User Profile is required." ValidationGroup="CreateUser">*</asp:RequiredFieldValidator>
                </td>
            </tr>
            <tr>
                <th colspan="2">
                    If User Should forget his password</th>
            </tr>
            <tr>
                <td align="right">
                    <asp:Label ID="QuestionLabel" runat="server" AssociatedControlID="Question">Security Question:</asp:Label></td>
                <td style="width: 265px" align="left">
                    <asp:TextBox ID="Question" runat="server" Width="232px"></asp:TextBox>
                    <asp:RequiredFieldValidator ID="QuestionRequired" runat="server" ControlToValidate="Question"
                        ErrorMessage="Security question is required." ToolTip="Security question is required."
                        ValidationGroup="CreateUser">*</asp:RequiredFieldValidator>
                </td>
            </tr>
            <tr>
                <td align="right">
                    <asp:Label ID="AnswerLabel" runat="server" AssociatedControlID="Answer">Security Answer:</asp:Label></td>
                <td style="width: 265px" align="left">
                    <asp:TextBox ID="Answer" runat="server"></asp:TextBox>
                    <asp:RequiredFieldValidator ID="AnswerRequired" runat="server" ControlToValidate="Answer"
                        ErrorMessage="Security answer is required." ToolTip="Security answer is required."
                        ValidationGroup="CreateUser">*</asp:RequiredFieldValidator>
                </td>
            </tr>
            <tr>
                <td align="center" colspan="2">
                    <asp:CompareValidator ID="PasswordCompare" runat="server" ControlToCompare="Password"
                        ControlToValidate="ConfirmPassword" Display="Dynamic" ErrorMessage="The Password and Confirmation Password must match."
                        ValidationGroup="CreateUser"></asp:CompareValidator>
                </td>
            </tr>
            <tr>
                <td align="center" colspan="2" style="color: red">
                    <asp:Literal ID="ErrorMessage" runat="server" EnableViewState="False"></asp:Literal>
                </td>
            </tr>
            <tr>
                <td colspan="2" align="right">
                    <asp:Button ID="btnCreate" runat="server" Text="Create User" CssClass="button" ValidationGroup="CreateUser"
                        OnClick="btnCreate_Click" />
                    <input id="btCancel" type="button" value="Cancel" onclick="self.location='Default.aspx'" class="button" />
                </td>
            </tr>
                    </table>
</asp:Content>
