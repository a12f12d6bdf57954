<%@ Page Language="VB" AutoEventWireup="true" CodeBehind="Member.aspx.vb" Inherits="myLibrary_Circulation_Member"
    MasterPageFile="~/myLibrary/Lib.master" Title="Untitled Page" %>
<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="Server">
</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="Server">
    <table class="libTable">
        <tr>
            <td>
                <asp:RadioButton ID="radStudent" runat="server" Text="Student" GroupName="type" />
                <asp:RadioButton ID="radLect" runat="server" Text="Lecturer" GroupName="type" />
                <asp:RadioButton ID="radOthers" runat="server" Text="Others" GroupName="type" />
            </td>
            <td>
                ID:
                <asp:TextBox ID="txtID" runat="server" />
                <asp:RequiredFieldValidator ID="reqID" ErrorMessage="Enter ID first" ControlToValidate="txtID"
                    ValidationGroup="IDReq" SetFocusOnError="true" runat="server" ToolTip="Enter ID">*</asp:RequiredFieldValidator>
                <asp:Button ID="btnLoad" runat="server" Text="Load" ValidationGroup="IDReq" OnClick="btnLoad_Click" />
            </td>
        </tr>
        <tr>
            <td>Classification:</td>
            <td>
                <asp:DropDownList ID="dopMemberType" runat="server" DataValueField="TypeID" DataTextField="Description" />
            </td>
        </tr>
        <tr>
            <td>Card Number:</td>
            <td>
                <asp:TextBox ID="txtCardNumber" runat="server" />
            </td>
        </tr>
        <tr>
            <td>Last Name:</td>
            <td>
                <asp:TextBox ID="txtLastName" runat="server" />
            </td>
        </tr>
        <tr>
            <td>First Name:</td>
            <td>
                <asp:TextBox ID="txtFirstName" runat="server" />
            </td>
        </tr>
        <tr>
            <td>Other Name:</td>
            <td>
                <asp:TextBox ID="txtOtherName" runat="server" />
            </td>
        </tr>
        <tr>
            <td>Email Address:</td>
            <td>
                <asp:TextBox ID="txtEmail" runat="server" />
            </td>
        </tr>
        <tr>
            <td>Mailing Address:</td>
            <td>
                <asp:TextBox ID="txtAddress" runat="server" TextMode="MultiLine" />
            </td>
        </tr>
        <tr>
            <td>Phone:</td>
            <td>
                <asp:TextBox ID="txtPhone" runat="server" />
            </td>
        </tr>
        <tr>
            <td colspan="2">
                <asp:Button ID="btnSave" runat="server" Text="Save" OnClick="btnSave_Click" />
                <input type="button" onclick="self.location='Default.aspx'" value="Cancel" />
            </td>
        </tr>
    </table>
</asp:Content>
