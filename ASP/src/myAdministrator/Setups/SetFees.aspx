<%@ Page Language="VB" MasterPageFile="~/myAdministrator/iAdmin.master" AutoEventWireup="true" CodeBehind="SetFees.aspx.vb" Inherits="myAdministrator_Setups_SetFees" title="Untitled Page" %>
<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" runat="Server">
<asp:HiddenField ID="hdnID" runat="server" />
 <table class="adminlist">
        <thead>
            <tr><th colspan="2"><asp:Label ID="lbTable" runat="server" Text="Set Fees for Classes"></asp:Label></th></tr>
            <tr><td colspan="2"><asp:Label ID="lblinform" runat="server" Text="Columns marked (*) are Required"></asp:Label></td></tr>
        </thead>
        <tbody> 
        <thead>
            <tr><th colspan="2"><asp:Label ID="lblAInfo" runat="server" Text="Fees Items"></asp:Label></th></tr>            
        </thead>           
            <tr>
                <td><asp:Label ID="lbClassCat" runat="server" Text="Item:"></asp:Label></td>
                <td>
                    <asp:DropDownList ID="dopFeesItem" runat="server" 
                        AppendDataBoundItems="True" DataTextField="ItemName" DataValueField="FeesItemID" 
                        Width="250px" AutoPostBack="false">
                        <asp:ListItem Text="-" Value=""></asp:ListItem>                      
                    </asp:DropDownList>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator2" runat="server" 
                    ControlToValidate="dopFeesItem" ErrorMessage="RequiredFieldValidator" 
                    ValidationGroup="ListValidator">*</asp:RequiredFieldValidator>
                </td>
            </tr>
            <tr>
                <td><asp:Label ID="Label2" runat="server" Text="Amount:"></asp:Label></td>
                <td>
                    <asp:TextBox ID="txtAmount" runat="server" Width="81px"></asp:TextBox><asp:RangeValidator ID="RangeValidator1" runat="server" 
                        ErrorMessage="RangeValidator" ControlToValidate="txtAmount" 
                        MaximumValue="100000" MinimumValue="0" Type="Double" 
                        ValidationGroup="ListValidator">*</asp:RangeValidator>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator5" runat="server" 
                    ControlToValidate="txtAmount" ErrorMessage="RequiredFieldValidator" 
                    ValidationGroup="ListValidator">*</asp:RequiredFieldValidator>
                </td>
            </tr>             
             <tr>
                <td><asp:Label ID="Label4" runat="server" Text="Total Amount:"></asp:Label></td>
                <td>
                    <asp:TextBox ID="txtTotalAmount" runat="server" ReadOnly="True" 
                        Width="79px" Text="0"></asp:TextBox>
                </td>
            </tr>                
            <tr>
                <td colspan="2" align="center">
                    <asp:Button ID="btnAdd" runat="server" Text="Add to list" CssClass="button" 
                        ValidationGroup="ListValidator" OnClick="btnAdd_Click" />                    
                </td>
            </tr>
            <tr>
                <td colspan="2" align="center">
                    <asp:GridView ID="grd_list" runat="server" AutoGenerateColumns="False" 
                        DataKeyNames="FeesItemID,Amount" OnRowDeleting="grd_list_Delete" 
                        OnRowEditing="grd_list_Edit" OnRowCreated="grd_OnRow">
                        <Columns>
                            <asp:BoundField DataField="ItemName" HeaderText="Item Name" />
                            <asp:BoundField DataField="Amount" HeaderText="Amount" />
                            <asp:TemplateField HeaderText="Edit">
                                <ItemTemplate >
                                    <asp:LinkButton ID="lbtnEdit" CommandName="Edit" runat="server">
                                     <img src="/velveRia/images/pencil-icon.gif" alt="Delete" />
                                    </asp:LinkButton>
                                </ItemTemplate>
                            </asp:TemplateField>
                               <asp:TemplateField HeaderText="Delete">
                                <ItemTemplate >
                                    <asp:LinkButton ID="lbtnDelete" CommandName="Delete" runat="server" OnClientClick="return confirm('Sure you want to remove this from the list?')">
                                     <img src="/velveRia/images/delete-icon.gif" alt="Delete" />
                                    </asp:LinkButton>
                                </ItemTemplate>
                            </asp:TemplateField>
                        </Columns>
                    </asp:GridView>                   
                    </td>
            </tr>
            <tr>
                <td colspan="2" align="center">
                    &nbsp;</td>
            </tr>
           <thead>          
            <tr><th colspan="2"><asp:Label ID="Label5" runat="server" Text="Classes Details"></asp:Label></th></tr>            
            <tr><td colspan="2"><asp:Label ID="Label8" runat="server" 
                    Text="The Fees above applies to the class(es) below"></asp:Label></td></tr>
            </thead>   
            <asp:Panel ID="pnlClass" runat="server">            
            
              <tr>
                <td><asp:Label ID="Label3" runat="server" Text="Term:"></asp:Label></td>
                <td>
                    <asp:DropDownList ID="dopTerm" runat="server" AppendDataBoundItems="True" 
                        DataTextField="TermName" DataValueField="TermID" Width="200px" 
                        AutoPostBack="True" OnSelectedIndexChanged="dopTerm_SelectedIndexChanged">
                        <asp:ListItem Text="-" Value=""></asp:ListItem> 
                    </asp:DropDownList>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator4" runat="server" 
                    ControlToValidate="dopTerm" ErrorMessage="RequiredFieldValidator" 
                    ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                </td>
            </tr>
            <tr>
                <td><asp:Label ID="Label6" runat="server" Text="Academic Year:"></asp:Label></td>
                <td>
                    <asp:TextBox ID="txtAccYear" runat="server" ReadOnly="True"></asp:TextBox>
                </td>
            </tr>
             <tr>
                <td><asp:Label ID="Label1" runat="server" Text="Class:"></asp:Label></td>
                <td>
                    <asp:DropDownList ID="dopClass" runat="server" 
                        AppendDataBoundItems="True" DataTextField="ClassName" DataValueField="ClassID" 
                        Width="200px">
                        <asp:ListItem Text="-" Value=""></asp:ListItem> 
                    </asp:DropDownList>
                    <asp:RequiredFieldValidator ID="RequiredFieldValidator3" runat="server" 
                    ControlToValidate="dopClass" ErrorMessage="RequiredFieldValidator" 
                    ValidationGroup="Validator">*</asp:RequiredFieldValidator>
                </td>
            </tr> 
             <tr>
                <td><asp:Label ID="Label7" runat="server" Text="Boarding?:"></asp:Label></td>
                <td>
                    <asp:RadioButtonList ID="radBoarding" runat="server" RepeatDirection="Horizontal">
                        <asp:ListItem Text="Yes" Value="true"></asp:ListItem>
                        <asp:ListItem Text="No" Value="false" Selected="True"></asp:ListItem>
                    </asp:RadioButtonList>
                </td>
            </tr> 
              <tr>
                <td colspan="2" align="center">
                    <asp:Button ID="btnAddClass" runat="server" Text="Add to list" 
                        CssClass="button" ValidationGroup="Validator" 
                        OnClick="btnAddClass_Click" />                    
                </td>
            </tr>
            </asp:Panel>
            <tr>
                <td colspan="2" align="center">
                    <asp:GridView ID="grd_Class_List" runat="server" AutoGenerateColumns="False" 
                        DataKeyNames="TermID,ClassID,Boarding,AccYear" OnRowDeleting="grd_Class_List_Delete" 
                        OnRowEditing="grd_Class_list_Edit" OnRowCreated="grd_OnRow">
                        <Columns>
                            <asp:BoundField DataField="AccYear" HeaderText="Academic Year" />
                            <asp:BoundField DataField="Term" HeaderText="Term" />
                            <asp:BoundField DataField="Class" HeaderText="Class" />
                             <asp:BoundField DataField="Boarding" HeaderText="Boarding?" />
                            <asp:TemplateField HeaderText="Edit">
                                <ItemTemplate >
                                    <asp:LinkButton ID="lbtnEdit" CommandName="Edit" runat="server">
                                     <img src="/velveRia/images/pencil-icon.gif" alt="Delete" />
                                    </asp:LinkButton>
                                </ItemTemplate>
                            </asp:TemplateField>
                               <asp:TemplateField HeaderText="Delete">
                                <ItemTemplate >
                                    <asp:LinkButton ID="lbtnDelete" CommandName="Delete" runat="server" OnClientClick="return confirm('Sure you want to remove this from the list?')">
                                     <img src="/velveRia/images/delete-icon.gif" alt="Delete" />
                                    </asp:LinkButton>
                                </ItemTemplate>
                            </asp:TemplateField>
                        </Columns>
                    </asp:GridView>
                    <asp:Button ID="btnSave" runat="server" Text="Save" CssClass="button" OnClick="btnSave_Click" />
                    <input type="button" value="Back" onclick="self.location='Fees.aspx'" class="button" />
                </td>
            </tr>
        </tfoot>
    </table>
    <p>&nbsp;</p>   
</asp:Content>
