<%@ MasterType VirtualPath="~/myAdministrator/iAdmin.master" %>
<%@ Page Title="Untitled Page" Language="VB" MasterPageFile="~/myAdministrator/iAdmin.master" AutoEventWireup="true"
    CodeBehind="Academic_Remarks.aspx.vb" Inherits="myAdministrator_Setups_Academic_Remarks"
    MaintainScrollPositionOnPostBack="true" %>

<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="server">
    <asp:ScriptManager ID="ScriptManager1" runat="server">
    </asp:ScriptManager>
    <asp:HiddenField ID="hdnID" runat="server" />
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="server">
    <table class="adminlist">
        <thead>
            <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" Text="Academic Remarks Setup"></asp:Label></th></tr>
            <tr><th colspan="2"><asp:Label ID="Label1" runat="server" Text="Remark is based on Aggregate of All Subjects for the term"></asp:Label></th></tr>
            <tr><td colspan="2"><asp:Label ID="lblinform" runat="server" Text="Columns marked (*) are Required"></asp:Label></td></tr>
        </thead>
        <tbody>
        <tr>
                    <td><asp:Label ID="Label2" runat="server" Text="Class Group:"></asp:Label></td>
                    <td>
                        <asp:DropDownList ID="dopClassGroup" runat="server" AppendDataBoundItems="True" 
                            AutoPostBack="True" DataTextField="Description" 
                            DataValueField="GroupID" Width="135px" 
                            onselectedindexchanged="dopClassGroup_SelectedIndexChanged">
                        <asp:ListItem Value="">-</asp:ListItem>
                        </asp:DropDownList>
                        <asp:RequiredFieldValidator ID="RequiredFieldValidator6" runat="server" 
                            ControlToValidate="dopClassGroup" ErrorMessage="Required" 
                            ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                    </td>
                </tr> 
            <tr>
                <td><asp:Label ID="lblFrom" runat="server" Text="From"></asp:Label></td>
                <td>
                    <asp:TextBox ID="txtAggFrom" runat="server"></asp:TextBox>
                    <asp:RangeValidator ID="RangeValidator2" runat="server" 
                        ControlToValidate="txtAggFrom" ErrorMessage="Value not allowed" 
                        MaximumValue="100" MinimumValue="0" Type="Double" 
                        ValidationGroup="Validator">*</asp:RangeValidator>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator2" runat="server" 
                        ControlToValidate="txtAggFrom" ErrorMessage="Required" 
                        ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                </td>
            </tr>
            <tr>
                <td><asp:Label ID="lblTo" runat="server" Text="To"></asp:Label></td>
                <td>
                    <asp:TextBox ID="txtAggTo" runat="server"></asp:TextBox>
                    <asp:RangeValidator ID="RangeValidator3" runat="server" 
                        ControlToValidate="txtAggTo" ErrorMessage="Value not allowed" 
                        MaximumValue="100" MinimumValue="0" Type="Double" 
                        ValidationGroup="Validator">*</asp:RangeValidator>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator3" runat="server" 
                        ControlToValidate="txtAggTo" ErrorMessage="Required" 
                        ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                </td>
            </tr>          
            <tr>
                <td><asp:Label ID="lblRemark" runat="server" Text="Remark"></asp:Label></td>
                <td>
                    <asp:TextBox ID="txtRemark" runat="server" Width="300px"></asp:TextBox>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator5" runat="server" 
                        ControlToValidate="txtRemark" ErrorMessage="Required" 
                        ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                </td>
            </tr>
            <tr>
                <td colspan="2">&nbsp;</td>
            </tr>
        </tbody>
        <tfoot>
            <tr>
                <td colspan="2">
                    <asp:Button ID="btnSave" CssClass="button" runat="server" Text="Save" 
                        onclick="btnSave_Click" ValidationGroup="Validator" />
                    <input type="button" value="Cancel" onclick="self.location='default.aspx'" class="button" />
                </td>
            </tr>
        </tfoot>
    </table>
    <p>&nbsp;</p>
    <asp:GridView ID="grd" runat="server" AutoGenerateColumns="False" 
        DataKeyNames="RemarkID" AllowSorting="True" onrowdeleting="grd_Delete" 
        onrowcreated="grd_OnRow" PageSize="50">
        <Columns>
        <asp:TemplateField HeaderText="Class Category">
                <ItemTemplate>
                    <%# VelveRia.Classes.Utilities.FieldNames.classGroup(Eval("ClassGroupID")) %>
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Aggregates">
                <ItemTemplate>
                    <%# Eval("AggregateFrom") %> - <%# Eval("AggregateTo") %>
                </ItemTemplate>
            </asp:TemplateField>
            <asp:BoundField DataField="Remark" HeaderText="Remark" />            
            <asp:TemplateField HeaderText="Edit">
                <ItemTemplate>
                <a href="Academic_Remarks.aspx?sID=<%# Eval("SchoolID") %>&ID=<%# Eval("RemarkID") %>">
                <img src="/velveRia/images/pencil-icon.gif" alt="Edit" />
                </a>
              </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Delete">
                <ItemTemplate>
                    <asp:LinkButton ID="lbtnDelete" runat="server" 
                        OnClientClick="return confirm('Sure you want to delete this?')" 
                        CommandName="Delete">
                     <img src="/velveRia/images/delete-icon.gif" alt="Delete" />
                    </asp:LinkButton>
                </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
</asp:Content>
