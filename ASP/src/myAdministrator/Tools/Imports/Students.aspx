<%@ Page Title="Untitled Page" Language="VB" MasterPageFile="~/myAdministrator/iAdmin.master"
    ValidateRequest="True"  AutoEventWireup="false" CodeBehind="Students.aspx.vb"
    Inherits="myAdministrator_Tools_Imports_Students" %>

<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="Server">
    <asp:HiddenField ID="hdnTermID" runat="server" />
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="Server">
    <asp:Panel ID="pnlError" runat="server" Visible="false">
        <dl id="system-message">
            <dt class="error">
                Error</dt>
            <dd class="error message fade">
                <ul>
                    <asp:Label ID="lblError" runat="server" EnableViewState="false" />
                </ul>
            </dd>
        </dl>
    </asp:Panel>
    <table class="adminform">
        <thead>
            <tr>
                <td colspan="2">
                    If you do not have one, please
                    <asp:LinkButton ID="ltbnDownload" runat="server">Download</asp:LinkButton>
                    an excel template that you will use to input data upload into the system, the headers
                    are important. Do not change them under any circumstance.
                </td>
            </tr>
        </thead>
        <tbody>
            <tr>
                <td>
                    File:
                </td>
                <td>
                    <asp:FileUpload ID="fpUpload" runat="server" />
                    <asp:RequiredFieldValidator ID="reqFile" ControlToValidate="fpUpload" runat="server"
                        SetFocusOnError="True" ErrorMessage="Required File" ToolTip="Please select a file"
                        ValidationGroup="upload">*</asp:RequiredFieldValidator>
                    <asp:RegularExpressionValidator ID="reFileType" runat="server" ControlToValidate="fpUpload"
                        ValidationGroup="upload" ErrorMessage="Only excel file is allowed!" ToolTip="Only excel file is allowed!"
                        ValidationExpression="^.+\.([xX][lL][sS]|[xX][lL][sS][xX])$">*</asp:RegularExpressionValidator>
                </td>
                <th>
                    <asp:ImageButton ImageUrl="~/images/import.png" ID="btnUpload" ValidationGroup="upload"
                        runat="server" /><br />
                    Import Students
                </th>
            </tr>
        </tbody>
    </table>
    <p>
        &nbsp;</p>
    <asp:GridView SkinID="gvLibData" ID="grd" runat="server">
    </asp:GridView>
</asp:Content>
