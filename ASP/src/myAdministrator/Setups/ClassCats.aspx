<%@ Page Title="Untitled Page" Language="VB" MasterPageFile="~/myAdministrator/iAdmin.master" 
AutoEventWireup="true" 
Inherits="myAdministrator_Setups_ClassCats" maintainScrollPositionOnPostback="true" CodeBehind="ClassCats.aspx.vb" %>

<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="server">
    <asp:HiddenField ID="hdnID" runat="server" />
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="server">
    <table class="adminlist">
        <thead>
            <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" Text="Class Categories Setup" /></th></tr>
            <tr><td colspan="2"><asp:Label ID="lblinform" runat="server"
                    Text="Columns marked (*) are Required" /></td></tr>
        </thead>
        <tbody>
            <tr>
                <td><asp:Label ID="lblGroups" runat="server" Text="Class Group:" /></td>
                <td>
                    <asp:DropDownList runat="server" ID="dopGroupID" AppendDataBoundItems="true" 
                        AutoPostBack="true" OnSelectedIndexChanged="dopGroupID_SelectedIndexChanged"
                        DataTextField="Description"
                        DataValueField="GroupID" >
                        <asp:ListItem Text="-Select-" Value="" />
                    </asp:DropDownList>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" 
                        ControlToValidate="dopGroupID" ErrorMessage="Required" 
                        ValidationGroup="Validater">*</asp:RequiredFieldValidator>
                </td>
            </tr>
            <tr>
                <td><asp:Label Id="lbTitle" Runat="server" Text="Description:"/></td>
                <td>
                    <asp:TextBox runat="server" ID="txtDescription" Width="200px" />
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator2" runat="server" 
                        ControlToValidate="txtDescription" ErrorMessage="Required" 
                        ValidationGroup="Validater">*</asp:RequiredFieldValidator>
                    </td>
            </tr>
            <tr>
                <td colspan="2">&nbsp;</td>
            </tr>
        </tbody>
        <tfoot>
            <tr>
                <td colspan="2">
                    <asp:Button runat="server" ID="btnSave" Text="Save" CssClass="button" 
                        onclick="btnSave_Click" ValidationGroup="Validater" />
                    <input type="button" value="Cancel" onclick="self.location='default.aspx'" class="button" />
                </td>
            </tr>
        </tfoot>
    </table>
    <p>&nbsp;</p>
    <asp:GridView runat="server" ID="grd" AutoGenerateColumns="false"
        DataKeyNames="CategoryID,SchoolID"
        onrowdeleting="grd_Delete" onrowcreated="grd_OnRow">
        <Columns>
            <asp:BoundField DataField="GroupID" HeaderText="Group" />
            <asp:BoundField DataField="Description" HeaderText="Description" />
            <asp:TemplateField>
              <ItemTemplate>
                <a href="ClassCats.aspx?cID=<%# Eval("CategoryID") %>&gID=<%# Eval("GroupID") %>">
                <img src="/velveRia/images/pencil-icon.gif" alt="Edit" />
                </a>
              </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Delete">
                <ItemTemplate>
                    <asp:LinkButton runat="server" id="lbtnDelete" OnClientClick="return confirm('Sure you want to delete this?')" CommandName="Delete">
                     <img src="/velveRia/images/delete-icon.gif" alt="Delete" />
                    </asp:LinkButton>
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
</asp:Content>
