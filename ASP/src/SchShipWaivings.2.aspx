<%@ page title="Untitled Page" language="vb" masterpagefile="~/myFinance/Finance.master" CodeBehind="myFinance/Setups/SchShipWaivings.aspx.vb" inherits="myFinance_Setups_SchShipWaivings" %>
<asp:Content ID="Content1" runat="server" ContentPlaceHolderID="mainContent">
<asp:HiddenField runat="server" id="hdnExamTypeID"/>
<table class="adminlist">
 <thead>
            <tr><th colspan="2"><asp:Label runat="server" ID="lbTable" 
                    Text="Fees Items that are waived by Scholarships"></asp:Label></th></tr>
            <tr><td colspan="2"><asp:Label runat="server" ID="lblinform" 
                    Text="Columns marked (*) are Required"></asp:Label></td></tr>
        </thead>
<tbody>
<tr>
                    <td><asp:Label runat="server" ID="lbScholarship" Text="Scholarship:"></asp:Label></td>
                    <td>
                        <asp:DropDownList runat="server" ID="dopScholarship" AppendDataBoundItems="true" AutoPostBack="true"
                            DataTextField="Name" DataValueField="ScholarshipID" 
                            onselectedindexchanged="dopScholarship_SelectedIndexChanged" 
                            Width="300px">
                            <asp:ListItem Text="-" Value=""></asp:ListItem>
                        </asp:DropDownList>
                        <asp:RequiredFieldValidator ID="RequiredFieldValidator3" runat="server" 
                            ControlToValidate="dopScholarship" ErrorMessage="Required" 
                            ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                    </td>
                </tr>

<tr>
                    <td><asp:Label runat="server" ID="Label1" Text="Fees Item:"></asp:Label></td>
                    <td>
                        <asp:DropDownList runat="server" ID="dopFeesItem" AppendDataBoundItems="true"
                            DataTextField="ItemName" DataValueField="FeesItemID" Width="241px">
                            <asp:ListItem Text="-" Value=""></asp:ListItem>
                        </asp:DropDownList>
                        <asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" 
                            ControlToValidate="dopFeesItem" ErrorMessage="Required" 
                            ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                    </td>
                </tr>
                <tr>
                    <td><asp:Label runat="server" ID="Label2" Text="Percentage:"></asp:Label></td>
                    <td>
                        <asp:TextBox runat="server" ID="txtPercentage" Width="67px" Text="100"></asp:TextBox>
                        <asp:RangeValidator ID="RangeValidator1" runat="server" 
                            ErrorMessage="Double Required" ControlToValidate="txtPercentage" 
                            MaximumValue="100" MinimumValue="0" Type="Double" 
                            ValidationGroup="Validator">*</asp:RangeValidator>
                        <asp:RequiredFieldValidator ID="RequiredFieldValidator2" runat="server" 
                            ControlToValidate="txtPercentage" ErrorMessage="Required" 
                            ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                    </td>
                </tr>


</tbody>
<tfoot>
<tr>
<td colspan="2" align="center">
<asp:Button runat="server" ID="btnSave" Text="Save" onclick="btnSave_Click" CssClass="button" 
        ValidationGroup="Validator" />
<input type="button" value="Cancel" onclick="self.location='Default.aspx'" class="button" />
</td>
</tr>
</tfoot>
</table>
 <p>&nbsp;</p>
<hr />
    <asp:GridView runat="server" ID="grdExamTypes" AutoGenerateColumns="false" OnRowDeleting="grd_Delete"
        OnRowCreated="grd_OnRow" DataKeyNames="WaivingID">
        <Columns>
            <asp:BoundField HeaderText="Scholarship Name" DataField="Name" />
            <asp:BoundField HeaderText="Fees Item" DataField="ItemName" />
            <asp:BoundField HeaderText="Percentage" DataField="Percentage" />
            <asp:TemplateField HeaderText="Edit">
                <ItemTemplate>
    <a href="SchShipWaivings.aspx?WaivingID=<%#Convert.ToString(Eval("WaivingID"))%>">
    <img src="../../images/pencil-icon.gif" alt="Edit" />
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
