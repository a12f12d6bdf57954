<%@ Control Language="vb" AutoEventWireup="false" CodeBehind="myAdministrator/Setups/SetFees.aspx.vb"
    Inherits="myAdministrator_Setups_SetFees" %>
<asp:HiddenField ID="hdnID" runat="server" />
<table class="adminlist">
    <thead>
        <tr>
            <th colspan="2">
                <asp:Label ID="lbTable" runat="server" Text="Fees Setup"></asp:Label>
            </th>
        </tr>
        <tr>
            <td colspan="2">
                <asp:Label ID="lblinform" runat="server" Text="Columns marked (*) are Required"></asp:Label>
            </td>
        </tr>
    </thead>
    <tbody>
        <tr>
            <td class="style2">
                <asp:Label ID="lblAInfo" runat="server" Font-Bold="True" Text="Set Fees"></asp:Label>
            </td>
            <td>
            </td>
        </tr>
        <tr>
            <td>
                <asp:Label ID="lbClassCat" runat="server" Text="Fees Item"> </asp:Label>
            </td>
            <td>
                <asp:DropDownList ID="dopFeesItem" runat="server" >
                </asp:DropDownList>
                <asp:RequiredFieldValidator ID="RequiredFieldValidator2" runat="server" ValidationGroup="Add"
                    ControlToValidate="dopFeesItem" ErrorMessage="Required">*</asp:RequiredFieldValidator>
            </td>
        </tr>
        <tr>
            <td>
                <asp:Label ID="Label2" runat="server" Text="Amount"> </asp:Label>
            </td>
            <td>
                <asp:TextBox ID="txtAmount" Width="60px" runat="server" MaxLength="6"></asp:TextBox>
                <asp:RangeValidator ID="RangeValidator1" runat="server" Type="Currency" MinimumValue="0"
                    ValidationGroup="Add" Text="Required" MaximumValue="999999999" ControlToValidate="txtAmount"
                    ErrorMessage="Invalid Amount"></asp:RangeValidator>
                <asp:RequiredFieldValidator ID="RequiredFieldValidator5" runat="server" ValidationGroup="Add"
                    Text="Required" ControlToValidate="txtAmount" ErrorMessage="RequiredFieldValidator">*</asp:RequiredFieldValidator>
            </td>
        </tr>
        <tr>
            <td>
                <asp:Label ID="Label4" runat="server" Text="Total Amount"> </asp:Label>
            </td>
            <td>
                <asp:TextBox ID="txtTotalAmount" Width="60px" Enabled="false" runat="server"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>
            </td>
            <td>
                <asp:Button ID="btnAdd" runat="server" Text="Add" CssClass="button" ToolTip="Add Item To The List" 
                    ValidationGroup="Add" />
            </td>
        </tr>
        <tr>
            <td colspan="2">
                <asp:GridView ID="grd_list" runat="server" AutoGenerateColumns="False" 
                    DataKeyNames="FeesItemID, Amount">
                    <Columns>
                        <asp:BoundField DataField="Description" HeaderText="Fees Item" />
                        <asp:BoundField DataField="Amount" HeaderText="Amount" >
                        <ItemStyle HorizontalAlign="Right" />
                        </asp:BoundField>
                        <asp:TemplateField HeaderText="Edit">
                            <ItemTemplate>
                                <asp:LinkButton ID="lbtnEdit" runat="server" CommandName="Edit">
                     <img src="../images/pencil-icon.gif" alt="Edit" />
                    </asp:LinkButton>
                            </ItemTemplate>
                        </asp:TemplateField>
                        <asp:TemplateField HeaderText="Delete">
                            <ItemTemplate>
                                <asp:LinkButton ID="lbtnDelete" OnClientClick="return confirm('Sure you want to delete this Item?')"
                                    runat="server" CommandName="Delete">
                     <img src="../images/delete-icon.gif" alt="Delete" />
                    </asp:LinkButton>
                            </ItemTemplate>
                        </asp:TemplateField>
                    </Columns>
                </asp:GridView>
            </td>
        </tr>
        <tr>
            <td>
                <asp:Label ID="Label5" runat="server" Font-Bold="True" Text="Classes"></asp:Label>
            </td>
            <td>
                <asp:Label ID="Label8" runat="server" Font-Italic="True" Text="When boading is true, the Fee amount above is added for"></asp:Label>
            </td>
        </tr>
        <tr>
            <td>
                <asp:Label ID="Label3" runat="server" Text="Term"> </asp:Label>
            </td>
            <td>
                <asp:DropDownList ID="dopTerm" AutoPostBack="true" runat="server">
                </asp:DropDownList>
                <asp:RequiredFieldValidator ID="RequiredFieldValidator4" runat="server" ValidationGroup="AddClass"
                    ControlToValidate="dopTerm" ErrorMessage="Required">*</asp:RequiredFieldValidator>
            </td>
        </tr>
        <tr>
            <td>
                <asp:Label ID="Label6" runat="server" Text="Academic Year"></asp:Label>
            </td>
            <td>
                <asp:TextBox ID="txtAccYear" runat="server" Enabled="False"></asp:TextBox>
            </td>
        </tr>
        <tr>
            <td>
                <asp:Label ID="Label1" runat="server" Text="Class"> </asp:Label>
            </td>
            <td>
                <asp:DropDownList ID="dopClass" runat="server">
                </asp:DropDownList>
                <asp:RequiredFieldValidator ID="RequiredFieldValidator3" runat="server" ValidationGroup="AddClass"
                    ControlToValidate="dopClass" ErrorMessage="Required">*</asp:RequiredFieldValidator>
            </td>
        </tr>
        <tr>
            <td>
                <asp:Label ID="Label7" runat="server" Text="Boarding"> </asp:Label>
            </td>
            <td>
                <asp:RadioButtonList ID="radBoarding" runat="server">
                    <asp:ListItem Selected="True" Value="false">No</asp:ListItem>
                    <asp:ListItem Value="true">Yes</asp:ListItem>
                </asp:RadioButtonList>
            </td>
        </tr>
        <tr>
            <td>
            </td>
            <td>
                <asp:Button ID="btnAddClass" runat="server" Text="Add" CssClass="button" 
                    ToolTip="Add Item To The List" ValidationGroup="AddClass" />
            </td>
        </tr>
        <asp:Panel ID="pnlClass" runat="server">
        <tr>
            <td colspan="2">
                <asp:GridView ID="grd_Class_List" runat="server" AutoGenerateColumns="False" 
                    DataKeyNames="TermID,ClassID,Boarding,AcademicYear">
                    <Columns>
                        <asp:BoundField DataField="Term" HeaderText="Term" />
                        <asp:BoundField DataField="Class" HeaderText="Class" />
                        <asp:BoundField DataField="Boarding" HeaderText="Boarding" />
                        <asp:BoundField DataField="AcademicYear" HeaderText="Year">
                        <ItemStyle HorizontalAlign="Right" />
                        </asp:BoundField>
                        <asp:TemplateField HeaderText="Edit">
                            <ItemTemplate>
                                <asp:LinkButton ID="lbtnEdit" runat="server" CommandName="Edit">
                     <img src="../images/pencil-icon.gif" alt="Edit" />
                    </asp:LinkButton>
                            </ItemTemplate>
                        </asp:TemplateField>
                        <asp:TemplateField HeaderText="Delete">
                            <ItemTemplate>
                                <asp:LinkButton ID="lbtnDeleteClass" runat="server" 
                                    OnClientClick="return confirm('Sure you want to delete this Class?')" 
                                    CommandName="Delete">
                     <img src="../images/delete-icon.gif" alt="Delete" />
                    </asp:LinkButton>
                            </ItemTemplate>
                        </asp:TemplateField>
                    </Columns>
                </asp:GridView>
            </td>
        </tr>
        </asp:Panel>
        <tr>
            <td colspan="2" align="Right">
                <asp:Button ID="btnSave" runat="server" Text="Save" CssClass="button" 
                    ToolTip="Save Fees" />
                &nbsp;<input type="button" value="Cancel" onclick="self.location='default.aspx'" class="button" />
            </td>
        </tr>
    </tbody>
</table>
