<%@ Page Title="Untitled Page" Language="VB" MasterPageFile="~/iUserLog/iLog.master" AutoEventWireup="true" CodeBehind="forgotPass.aspx.vb" Inherits="iUserLog_iUsers_forgotPass" %>

<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" runat="Server">
    <asp:HiddenField runat="server" ID="hdnUserID" />
    <asp:Panel runat="server" ID="pnlUser">
        <table border="0" cellpadding="1" cellspacing="0" style="border-collapse: collapse">
            <tr>
                <td class="headerTitle">
                    Beginning User Verification
                </td>
            </tr>
            <tr>
                <td>
                    <table border="0" cellpadding="5" width="100%">
                        <tr>
                            <td>
                                Enter your User Name to begin the verification process.
                            </td>
                        </tr>
                        <tr>
                            <td align="right">
                                <asp:Label runat="server" ID="UserNameLabel" AssociatedControlID="UserName">User Name:</asp:Label></td>
                            <td>
                                <asp:TextBox runat="server" ID="UserName"></asp:TextBox>
                                <asp:RequiredFieldValidator runat="server" ID="UserNameRequired" ControlToValidate="UserName"
                                    ErrorMessage="User Name is required." ToolTip="User Name is required." ValidationGroup="iUserForgotPass">*</asp:RequiredFieldValidator>
                            </td>
                        </tr>
                        <tr>
                            <td align="center" colspan="2" style="color: red">
                                <asp:Literal ID="ltlUFailure" runat="server" EnableViewState="False"></asp:Literal>
                            </td>
                        </tr>
                        <tr>
                            <td align="right" colspan="2">
                                <asp:Button runat="server" ID="btnUserName" OnClick="userName_Click" Text="Submit"
                                    ValidationGroup="iUserForgotPass" CommandName="Submit" />
                            </td>
                        </tr>
                    </table>
                </td>
            </tr>
        </table>
    </asp:Panel>
    <asp:Panel runat="server" ID="pnlQues" Visible="False">
        <table border="0" cellpadding="1" cellspacing="0" style="border-collapse: collapse">
            <tr>
                <td class="headerTitle">
                    User Verification Form
                </td>
            </tr>
            <tr>
                <td>
                    <table border="0" cellpadding="5" width="100%">
                        <tr>
                            <td class="tableBody">
                                <b>Auth. Code:<asp:Literal runat="server" ID="ltlUserName" /></b>
                                <br />
                                Answer the question so we can look up your Password.<br />
                                <br />
                                Question:
                                <asp:Literal runat="server" ID="Question"></asp:Literal>
                            </td>
                        </tr>
                        <tr>
                            <td align="right">
                                <asp:Label runat="server" ID="AnswerLabel" AssociatedControlID="Answer">Answer:</asp:Label></td>
                            <td>
                                <asp:TextBox runat="server" ID="Answer"></asp:TextBox>
                                <asp:RequiredFieldValidator runat="server" ID="AnswerRequired" ControlToValidate="Answer"
                                    ErrorMessage="Answer is required." ToolTip="Answer is required." ValidationGroup="iUserForgotPass">*</asp:RequiredFieldValidator>
                            </td>
                        </tr>
                        <tr>
                            <td align="center" colspan="2" style="color: red">
                                <asp:Literal ID="FailureText" runat="server" EnableViewState="False"></asp:Literal>
                            </td>
                        </tr>
                        <tr>
                            <td align="right" colspan="2">
                                <asp:Button runat="server" ID="SubmitButton" OnClick="SubmitButton_Click" Text="Submit"
                                    ValidationGroup="iUserForgotPass" CommandName="Submit" />
                            </td>
                        </tr>
                    </table>
                </td>
            </tr>
        </table>
    </asp:Panel>
    <asp:Panel runat="server" ID="pnlSuccess" Visible="False">
        <table border="0" cellpadding="1" cellspacing="0" style="border-collapse: collapse;
            width: 500px">
            <tr>
                <td class="headerTitle">
                    Verification Completed
                </td>
            </tr>
            <tr>
                <td>
                    <table border="0" cellpadding="5" width="100%">
                        <tr>
                            <td>
                                <asp:Literal ID="ltlSucess" runat="server" EnableViewState="False"></asp:Literal>
                                <br />
                                <br />
                            </td>
                        </tr>
                    </table>
                </td>
            </tr>
        </table>
    </asp:Panel>
</asp:Content>
