<%@ Page Title="Administrator: Terms" Language="vb" AutoEventWireup="true" MasterPageFile="~/myAdministrator/iAdmin.master" CodeBehind="Terms.aspx.vb" Inherits="myAdministrator_Setups_Terms" %>
<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" runat="server">
<asp:HiddenField ID="hdnID" runat="server" />
    <table class="adminlist">
            <thead>
                <tr><th colspan="2"><asp:Label ID="lbTable" Text="Terms Setup" runat="server" /></th></tr>
                <tr><td colspan="2"><asp:Label ID="lblinform" Text="Columns marked (*) are Required" runat="server" /></td></tr>
            </thead>
            <tbody>
                <tr>
                    <td><asp:Label ID="lbTitle" Text="School Year:" runat="server" /></td>
                    <td>
                        <asp:DropDownList ID="dopSchYear" AppendDataBoundItems="true" AutoPostBack="True" 
                            runat="server" DataTextField="AcademicYear" DataValueField="YearID" 
                            Width="250px" onselectedindexchanged="dopSchYear_SelectedIndexChanged">
                            <asp:ListItem Text="-" Value=""></asp:ListItem>
                        </asp:DropDownList>
                        <asp:RequiredFieldValidator ID="RequiredFieldValidator3" ControlToValidate="dopSchYear" ErrorMessage="Required" runat="server" ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                    </td>
                </tr>
                <tr>
                    <td><asp:Label ID="lblProg" Text="Term Name:" runat="server" /></td>
                    <td>
                        <asp:TextBox ID="txtTerm" runat="server" />
                        <asp:RequiredFieldValidator ID="RequiredFieldValidator2" ControlToValidate="txtTerm" ErrorMessage="Required" runat="server" ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                    </td>
                </tr>
                <tr>
                    <td><asp:Label ID="lblBeginDate" Text="Beginning Date:" runat="server" /></td>
                    <td>
                        <BasicDatePicker:BasicDatePicker ID="bdpBeginningDate" DateFormat="ddd, d. MMMM (yyyy)" DisplayType="TextWithImage" runat="server" />
                        <asp:RequiredFieldValidator ID="RequiredFieldValidator1" ControlToValidate="bdpBeginningDate" ErrorMessage="Required" runat="server" ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                    </td>
                </tr>
                <tr>
                    <td><asp:Label ID="lbEndDate" Text="Ending Date:" runat="server" /></td>
                    <td>
                        <BasicDatePicker:BasicDatePicker ID="bdpEndingDate" DateFormat="ddd, d. MMMM (yyyy)" DisplayType="TextWithImage" FirstDayOfWeek="Sunday" runat="server" />
                        <asp:RequiredFieldValidator ID="RequiredFieldValidator4" ControlToValidate="bdpEndingDate" ErrorMessage="Required" runat="server" ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                    </td>
                </tr>
                <tr>
                    <td><asp:Label ID="lblSortInd" Text="Sort Index:" runat="server" /></td>
                    <td>
                        <asp:TextBox ID="txtSIndex" Width="40px" runat="server" />
                    </td>
                </tr>
                <tr>
                    <td><asp:Label ID="lbCurr" Text="Current Term?:" runat="server" /></td>
                    <td>
                        <asp:RadioButtonList ID="radCurrent" runat="server" 
                            RepeatDirection="Horizontal">
                            <asp:ListItem Text="Yes" Value="true"></asp:ListItem>
                            <asp:ListItem Text="No" Value="false" Selected="True"></asp:ListItem>
                        </asp:RadioButtonList>
                    </td>
               </tr>
            </tbody>
            <tfoot>
                <tr>
                    <td colspan="2">
                        <asp:Button ID="btnSave" Text="Save" runat="server" CssClass="button" 
                            ValidationGroup="Validator" onclick="btnSave_Click" />
                        <input type="button" value="Close" onclick="self.location='default.aspx'" class="button" />
                    </td>
                </tr>
            </tfoot>
        </table>
    <p>&nbsp;</p>
    <asp:GridView ID="grd" AutoGenerateColumns="false" 
        DataKeyNames="TermID" runat="server" onrowdeleting="grd_Delete" 
        onrowcreated="grd_OnRow">
        <Columns>
            <asp:BoundField HeaderText="Term" DataField="TermName" />
            <asp:TemplateField HeaderText="Academic Year">
                <ItemTemplate>
                        <%# VelveRia.Classes.Utilities.FieldNames.SchYear(Eval("YearID")) %>
                    </ItemTemplate>
            </asp:TemplateField>
                <asp:TemplateField HeaderText="Start Date">
                <ItemTemplate>
                        <%# VelveRia.Classes.Utilities.FieldNames.getDate(Eval("BeginningDate")) %>
                    </ItemTemplate>
            </asp:TemplateField>
                <asp:TemplateField HeaderText="End Date">
                <ItemTemplate>
                        <%# VelveRia.Classes.Utilities.FieldNames.getDate(Eval("EndingDate")) %>
                    </ItemTemplate>
            </asp:TemplateField>
                <asp:BoundField HeaderText="Sort Index" DataField="SortIndex" />
                <asp:TemplateField HeaderText="Current Term">
                <ItemTemplate>
                        <%# VelveRia.Classes.Utilities.FieldNames.getYesNo(Eval("IsCurrent")) %>
                    </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Edit">
                <ItemTemplate>
                    <a href="Terms.aspx?yID=<%# Eval("YearID") %>&ID=<%# Eval("TermID") %>">
                    <img src="/velveRia/images/pencil-icon.gif" alt="Edit" />
                    </a>
                  </ItemTemplate>
            </asp:TemplateField>
            <asp:TemplateField HeaderText="Delete">
                <ItemTemplate>
                        <asp:LinkButton ID="lbtnDelete" OnClientClick="return confirm('Sure you want to delete this?')" 
                            CommandName="Delete" runat="server">
                         <img src="/velveRia/images/delete-icon.gif" alt="Delete" />
                        </asp:LinkButton>
                    </ItemTemplate>
            </asp:TemplateField>
        </Columns>
    </asp:GridView>
</asp:Content>
