<%@ Page Language="VB" EnableEventValidation="true" MasterPageFile="~/myAdministrator/iAdmin.master" AutoEventWireup="true" CodeBehind="Level.aspx.vb" Inherits="myAdministrator_Setups_Level" Title="Administrator: Levels" %>

<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" Runat="Server">
<asp:hiddenfield id="hdnLevelID" runat="server" />
<table>
<tr>
<td>Level ID</td>
<td>
<asp:textbox id="txtLevelID" runat="server" enabled="false" />
</td>
</tr>
<tr>
<td>Level</td>
<td>
<asp:textbox id="txtLevel" runat="server"/> 
</td>
</tr>
<tr>
<td colspan="2" align="center">
<asp:Button ID="btnSave" runat="server" Text="Submit" CssClass="button" 
        onclick="btnSave_Click" />
<input type="button" value="Cancel" onclick="self.location='Default.aspx'" class="button" />
</td>
</tr>
</table>
<hr />
    <asp:GridView ID="grdLevel" runat="server" AutoGenerateColumns="False" 
        DataKeyNames="LevelID">
        <Columns>
            <asp:BoundField HeaderText="Level ID" DataField="LevelID" />
            <asp:BoundField HeaderText="Level" DataField="LevelName" />
            <asp:TemplateField>
                <ItemTemplate>
    <a href="Level.aspx?LevelID=<%# Convert.ToString(DataBinder.Eval(Container.DataItem, "LevelID")) %>">
    <img src="../../images/pencil-icon.gif" alt="Edit" />
    </a>
    </ItemTemplate>
</asp:TemplateField>

        </Columns>
    </asp:GridView>
</asp:Content>
