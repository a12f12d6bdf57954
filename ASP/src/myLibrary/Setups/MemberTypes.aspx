<%@ Page Title="Untitled Page" Language="VB" MasterPageFile="~/myLibrary/Lib.master" AutoEventWireup="true" CodeBehind="MemberTypes.aspx.vb" Inherits="myLibrary_Setups_MemberTypes" %>
<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="server">
</asp:Content>

<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="server">

        <tr>
            <td width="100%" colspan="2" class="auto-style24">Member Types Setup
                <asp:Label ID="tMessage" runat="server" Visible="false"></asp:Label>
                <asp:HiddenField ID="hdnTypeID" runat="server"></asp:HiddenField>
            </td>
        </tr>
        <tr>
            <td>Member TypeID:</td>
            <td>
                <asp:TextBox ID="txtTypeID" runat="server"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>* Description:</td>
            <td>
                <asp:TextBox ID="txtDesc" runat="server" Width="257px"></asp:TextBox>
                <asp:RequiredFieldValidator ID="reqDesc" runat="server" ErrorMessage="Description expected" ControlToValidate="txtDesc" SetFocusOnError="True" ValidationGroup="CollType">*</asp:RequiredFieldValidator>
            </td>
        </tr>
        <tr>
            <td>* Maximum Fines:</td>
            <td>
                <asp:TextBox ID="txtMaxFines" runat="server" Width="39px"></asp:TextBox>
                <asp:RequiredFieldValidator ID="reqFee" runat="server" ErrorMessage="Maximum fines expected" ControlToValidate="txtMaxFines" SetFocusOnError="True" ValidationGroup="CollType">*</asp:RequiredFieldValidator>
            </td>
        </tr>
        <tr>
            <td>Default Flag:</td>
            <td>
                <asp:CheckBox ID="chkDefault" runat="server" Checked="false" />
            </td>
        </tr>
        <tr>
            <td></td>
            <td class="auto-style26">
                <asp:Button ID="btnSave" runat="server" Text="Save" OnClick="btnSave_Click" ValidationGroup="CollType" CssClass="button" />
                <br> <br> 
            </td>
        </tr>
        <tr>
            <td COLSPAN="2">
                <asp:GridView ID="MemberTypeList" runat="server" SkinID="gvlibData" AutoGenerateColumns="False" CellPadding="4" DataKeyNames="TypeID" OnRowDeleting="DeleteType" OnRowEditing="EditType">
                    <Columns>
                        <asp:BoundField DataField="TypeID" HeaderText="Member TypeID" />
                        <asp:BoundField DataField="Description" HeaderText="Description" />
                        <asp:BoundField DataField="MaxFines" HeaderText="Maximum Fines" />
                        <asp:BoundField DataField="Defaultflg" HeaderText="Default" />
                        <asp:TemplateField HeaderText="Edit">
                            <ItemTemplate>
                    <asp:LinkButton ID="LinkButton2" runat="server" CausesValidation="False" CommandName="Edit">
                                        <asp:Image ID="ImgEdit" runat="server" ImageUrl="~/Images/pencil-icon.gif" />
                                </asp:LinkButton>
                </ItemTemplate>
                        </asp:TemplateField>
                        <asp:TemplateField HeaderText="Delete">
                            <ItemTemplate>
                    <asp:LinkButton ID="LinkButton1" runat="server" CausesValidation="False" CommandName="Delete" OnClientClick="return confirm('Are you certain you want to delete this Member Type?\nDelete will not be possible if there is a Member with this Member Type!');">
                                    <asp:Image ID="ImgDelete" runat="server" ImageUrl="~/Images/delete-icon.gif" />
                                </asp:LinkButton>
                </ItemTemplate>
                        </asp:TemplateField>
                    </Columns>
                </asp:GridView>
    <br />
</asp:Content>
