<%@ Page Language="VB" MasterPageFile="~/myFinance/Finance.master" AutoEventWireup="true" CodeBehind="SchShipWaivings.aspx.vb" Inherits="myFinance_Setups_SchShipWaivings" %>

<asp:Content ID="Content1" ContentPlaceHolderID="headContent" Runat="Server">
    <asp:HiddenField ID="hdnExamTypeID" runat="server" />
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" Runat="Server">
    <table class="adminlist">
        <thead>
            <tr>
                <th colspan="2">
                    <asp:Label ID="lbTable" runat="server" Text="Added Scholarship Fees"></asp:Label>
                </th>
            </tr>
            <tr>
                <td colspan="2">
                    <asp:Label ID="lblinform" runat="server" Text="Columns marked (*) are Required"></asp:Label></td>
            </tr>
        </thead>
        <tbody>
            <tr>
                <td>
                    <asp:Label ID="lbScholarship" runat="server" Text="Scholarship" Font-Bold="True"></asp:Label></td>
                <td>
                    <asp:DropDownList ID="dopScholarship" runat="server" Width="300px" DataTextField="Name" DataValueField="ScholarshipID" 
                        AutoPostBack="True" 
                        onselectedindexchanged="dopScholarship_SelectedIndexChanged">
                    </asp:DropDownList>
                    <asp:RequiredFieldValidator id="RequiredFieldValidator3"  
                        ErrorMessage="Please Fill in the Missing Field." 
                        ControlToValidate="dopScholarship" runat="server" Display="None" 
                        ValidationGroup="Validator">
                    </asp:RequiredFieldValidator>
                </td>
            </tr>
              <tr>
                <td>
                    
                    <asp:Label ID="Label1" runat="server" Text="Fee Item" Font-Bold="True"></asp:Label></td>
                <td>
                  <asp:DropDownList ID="dopFeesItem" runat="server" Width="300px" DataTextField="ItemName" DataValueField="FeesItemID">
                
                    </asp:DropDownList>
                <asp:RequiredFieldValidator id="RequiredFieldValidator1"  
                        ErrorMessage="Please Fill in the Missing Field." ControlToValidate="dopFeesItem" runat="server" Display="None" 
                                                                                ValidationGroup="Validator"></asp:RequiredFieldValidator>
            </td>
            </tr>
              <tr>
                <td>
                   
                    <asp:Label ID="Label2" runat="server" Text="Percentage"></asp:Label></td>
                <td>
                  <asp:TextBox ID="txtPercentage" runat="server" Width="300px" Text="100"></asp:TextBox>
                  <asp:RangeValidator ID="RangeValidator1" ControlToValidate="txtPercentage" 
                          runat="server" ErrorMessage="Number must be between 0 and 100" 
                        MinimumValue="0" MaximumValue="100" Type="Double" Display="None" 
                        ValidationGroup="Validator"></asp:RangeValidator>
                                                        <asp:RequiredFieldValidator id="RequiredFieldValidator2"  
                        ErrorMessage="Please Fill in the Missing Field." 
                        ControlToValidate="txtPercentage" runat="server" Display="None" 
                        ValidationGroup="Validator">
                    </asp:RequiredFieldValidator>
               </td>
            </tr>                          
              
        </tbody>
        <tfoot>
            <tr>
                <td colspan="2">
                    <asp:Button ID="btnSave" runat="server" CssClass="button" Text="Save" OnClick="btnSave_Click"
                        ValidationGroup="Validator" />
                </td>
            </tr>
        </tfoot>
    </table>
    <div style="width: 95%">
        <asp:GridView ID="grdExamTypes" runat="server" Width="100%" AlternatingRowStyle-CssClass="odd"
            AutoGenerateColumns="False" Font-Size="11px" Font-Names="Arial" 
            CellPadding="4" DataKeyNames="WaivingID" EnableModelValidation="True"
            onrowdeleting="grd_Delete" onrowcreated="grd_OnRow">
            <Columns>
                <asp:CommandField ShowDeleteButton="True" ShowEditButton="True" ButtonType="Image"
                    EditImageUrl="~/images/edit.png" DeleteImageUrl="~/images/delete.png" UpdateImageUrl="~/images/save.png" />
                <asp:TemplateField HeaderText="Scholarship" SortExpression="Name">
                    <ItemTemplate>
                        <asp:Label ID="lbScholarshipPrice" runat="server" Text='<%# Bind("Name") %>'></asp:Label>
                    </ItemTemplate>                    
                    <HeaderStyle Wrap="False" />
                    <ItemStyle Wrap="False" />
                </asp:TemplateField>
                <asp:TemplateField HeaderText="Fee Item" SortExpression="ItemName">
                    <ItemTemplate>
                        <asp:Label ID="ItemName" runat="server" Text='<%# Bind("ItemName") %>'></asp:Label>
                    </ItemTemplate>                    
                    <HeaderStyle Wrap="False" />
                    <ItemStyle Wrap="False" />
                </asp:TemplateField>
                <asp:TemplateField HeaderText="Percentage" SortExpression="Percentage">
                    <ItemTemplate>
                        <asp:Label ID="Percentage" runat="server" Text='<%# Bind("Percentage") %>'></asp:Label>
                    </ItemTemplate>                    
                    <HeaderStyle Wrap="False" />
                    <ItemStyle Wrap="False" />
                </asp:TemplateField>
            </Columns>
        </asp:GridView>
    </div>
</asp:Content>
