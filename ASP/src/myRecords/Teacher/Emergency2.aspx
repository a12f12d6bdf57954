<%@ Page Language="VB" MasterPageFile="~/myRecords/iRecord.master" AutoEventWireup="false"
    CodeBehind="Emergency.aspx.vb" Inherits="AddStudent_Emergency" Title="myRecords: Add Student Emergency" %>

<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" runat="Server">
    <asp:HiddenField ID="hdnStudentID" runat="server" />
    <asp:HiddenField ID="hdnContactID" runat="server" />
    <asp:Panel runat="server" ID="pnlNav">
    <table class="adminlist"><thead>
                <tr>
                <td><asp:HyperLink ID="hplGuadian" runat="server" NavigateUrl="#">Staff Demography</asp:HyperLink></td>
                <td>|</td>                
                <td><asp:HyperLink ID="hplPhoto" runat="server" NavigateUrl="#">Photo</asp:HyperLink></td>               
                </tr>                
      </thead>
   </table>
   <p>&nbsp;</p>
    </asp:Panel>
    <div class="componentheading">Emergency Contact Info</div>
    <table class="admintable">
        <tr>
            <td>Contact Title:</td>
            <td colspan="4">
                <asp:DropDownList runat="server" ID="drpTitle" DataValueField="Title" DataTextField="Title" />
            </td>
        </tr>
        <tr>
            <td>Contact Name:</td>
            <td colspan="4">
                <asp:TextBox runat="server" ID="txtContactName" Width="384px" />
            </td>
        </tr>
        <tr>
            <td>Phone:</td>
            <td>
                <asp:TextBox runat="server" ID="txtPhone" />
            </td>
            <td>&nbsp;</td>
            <td colspan="2">&nbsp;</td>
        </tr>
        <tr>
            <td>Email:</td>
            <td>
                <asp:TextBox runat="server" ID="txtEmail" />
            </td>
            <td>&nbsp;</td>
            <td colspan="2">&nbsp;</td>
        </tr>
        <tr>
            <td>Country:</td>
            <td>
                <asp:DropDownList runat="server" ID="drpCountry" DataTextField="Country" DataValueField="CountryID" />
            </td>
            <td colspan="2">&nbsp;</td>
        </tr>
        <tr>
            <td>Notes:</td>
            <td colspan="4">
                <asp:TextBox runat="server" TextMode="MultiLine" ID="txtNotes" Height="36px" />
            </td>
        </tr>
        <tr>
            <td align="center" colspan="5">
            <asp:Button runat="server" Text="Previous" CssClass="button" ID="btnPrev" OnClick="btnPrev_Click" />
            <asp:Button runat="server" Text="Next" CssClass="button" ID="btnSubmit" OnClick="btnSubmit_Click" />
            </td>
        </tr>
    </table>
</asp:Content>
