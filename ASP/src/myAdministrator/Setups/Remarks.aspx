<%@ Page Language="VB" MasterPageFile="~/myAdministrator/iAdmin.master" AutoEventWireup="true"
    CodeBehind="Remarks.aspx.vb" Inherits="myAdministrator_Setups_Remarks" Title="Untitled Page" %>
<asp:Content ContentPlaceHolderID="headContent" runat="server">
    <asp:ScriptManager ID="ScriptManager1" runat="server" />
    <asp:HiddenField ID="hdnID" runat="server" />
</asp:Content>

<asp:Content ID="Content" ContentPlaceHolderID="mainContent" runat="server">
    <table class="adminlist">
        <thead>
            <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" Text="Remarks Setup" /></th></tr>            
            <tr><td colspan="2"><asp:Label ID="lblinform" runat="server" Text="Columns marked (*) are Required" /></td></tr>
        </thead>
        <tbody>
            <tr>
                <td><asp:Label ID="Label1" runat="server" Text="Remark Type" /></td>
                <td>
                    <asp:TextBox ID="txtRemark" runat="server" Width="200px" />
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" ControlToValidate="txtRemark" ErrorMessage="Required" ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                </td>
            </tr>                
            <tr>
                <td><asp:Label ID="lblRemark" runat="server" Text="Description" /></td>
                <td>
                    <asp:TextBox ID="txtDescr" runat="server" Width="300px" />                    
                </td>
            </tr>
             <tr>
                    <td><asp:Label ID="lblDef" runat="server" Text="Show on report?:" /></td>
                    <td>
                        <asp:RadioButtonList ID="radShow" runat="server"  RepeatDirection="Horizontal">
                            <asp:ListItem Text="Yes" Value="true" />
                            <asp:ListItem Text="No" Value="false" Selected="True" />
                        </asp:RadioButtonList>
                    </td>
            </tr>
            <tr>
                    <td><asp:Label ID="Label2" runat="server" Text="Class Teacher Can Modify?:" /></td>
                    <td>
                        <asp:RadioButtonList ID="radTeachModify" runat="server"  RepeatDirection="Horizontal">
                            <asp:ListItem Text="Yes" Value="true"  />
                            <asp:ListItem Text="No" Value="false" Selected="True" />
                        </asp:RadioButtonList>
                    </td>
            </tr>
            <tr>
                <td colspan="2">&nbsp;</td>
            </tr>
        </tbody>
        <tfoot>
            <tr>
                <td colspan="2">
                    <asp:Button ID="btnSave" runat="server" Text="Save" CssClass="button" ValidationGroup="Validator" OnClick="btnSave_Click" />
                    <input type="button" value="Cancel" onclick="self.location='default.aspx'" class="button" />
                </td>
            </tr>
        </tfoot>
    </table>
    <p>&nbsp;</p>
    <asp:GridView ID="grd" runat="server" AutoGenerateColumns="False" DataKeyNames="RemarkID" OnRowDeleting="grd_Delete" onRowCreated="grd_OnRow">
        <Columns>
            <asp:BoundField DataField="RemarkName" HeaderText="Remark" />
            <asp:BoundField DataField="Descr" HeaderText="Description" />
            <asp:TemplateField HeaderText="Show on Report?">
                <ItemTemplate>
                    <%# VelveRia.Classes.Utilities.FieldNames.getYesNo(Eval("Reportshow"))%>
                </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Teacher Can Modify?">
                <ItemTemplate>
                    <%# VelveRia.Classes.Utilities.FieldNames.getYesNo(Eval("CanEdit"))%>
                </ItemTemplate>
            </asp:TemplateField>                                    
            <asp:TemplateField HeaderText="Edit">
                <ItemTemplate>
                <a href="Remarks.aspx?sID=<%# Eval("SchoolID") %>&ID=<%# Eval("RemarkID")%>">
                <img src="/velveRia/images/pencil-icon.gif" alt="Edit" />
                </a>
              </ItemTemplate>
            </asp:TemplateField>            
             <asp:TemplateField HeaderText="Delete">
                <ItemTemplate>
                    <asp:LinkButton ID="lbtnDelete" runat="server" OnClientClick="return confirm('Sure you want to delete this?')" CommandName="Delete">
                     <img src="/velveRia/images/delete-icon.gif" alt="Delete" />
                    </asp:LinkButton>
                </ItemTemplate>
            </asp:TemplateField>            
        </Columns>
    </asp:GridView>
</asp:Content>
