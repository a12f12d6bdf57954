<%@ Page Language="vb" MaintainScrollPositionOnPostBack="true"
    MasterPageFile="~/myAdministrator/iAdmin.master" CodeBehind="AutoAssignSubj.aspx.vb"
    Inherits="myAdministrator_Setups_AutoAssignSubj" %>

<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" runat="server">
    <asp:HiddenField ID="hdnID" runat="server" />
    <table class="adminlist">
        <thead>
            <tr>
                <th colspan="2">
                    <asp:Label ID="lbTable" runat="server" Text="Auto Assign Subjects"></asp:Label>
                </th>
            </tr>
        </thead>
        <tbody>
            <tr>
                <td colspan="2">&nbsp;</td>
            </tr>
            <tr>
                <td>
                    <asp:Label ID="lbClassCat" runat="server" Text="Current School Year"></asp:Label>
                </td>
                <td>
                    <asp:DropDownList ID="dopFromSchoolYear" runat="server" DataTextField="AcademicYear" DataValueField="YearID" OnClientClick="return confirm('Current Modifications will be lost')">
                    </asp:DropDownList>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator2" runat="server" ControlToValidate="dopFromSchoolYear"
                        ErrorMessage="RequiredFieldValidator" ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                </td>
            </tr>
            <tr>
                <td>
                    <asp:Label ID="Label1" runat="server" Text="Assign to this School Year"></asp:Label>
                </td>
                <td>
                    <asp:DropDownList ID="dopToSchoolYear" runat="server" DataTextField="AcademicYear" DataValueField="YearID">
                    </asp:DropDownList>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" ControlToValidate="dopToSchoolYear"
                        ErrorMessage="RequiredFieldValidator" ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                </td>
            </tr>
            <tr>
                <td colspan="2">&nbsp;</td>
            </tr>
        </tbody>
        <tfoot>
            <tr>
                <td colspan="2">
                    <asp:Button ID="btnSave" runat="server" Text="Save" CssClass="button" ValidationGroup="Validator" OnClick="btnSave_Click" /><input
                        type="button" value="Cancel" onclick="self.location='default.aspx'" class="button" />
                </td>
            </tr>
        </tfoot>
    </table>
</asp:Content>
