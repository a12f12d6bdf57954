<%@ Page Language="VB" MasterPageFile="~/myLibrary/Lib.master" AutoEventWireup="true" Title="Untitled Page"
    CodeBehind="Libraries.aspx.vb" Inherits="myLibrary_Setups_Libraries" %>

<asp:Content ID="Content1" ContentPlaceHolderID="headContent" runat="server">
</asp:Content>
<asp:Content ID="Content2" ContentPlaceHolderID="mainContent" runat="server"><table border="0" cellpadding="0"  id="TABLE1" 
        
        
        style="background-color:MintCream;border:navy thin solid; font-family: Tahoma; font-size: 8pt;" 
        cellspacing="0">
        
        <tr style="text-align: left;background-color:lightsteelblue; color:darkslategray">
            <td colspan="2" style="height: 25px; text-align:center; font-size: 12pt;">
                <strong>Libraries Setup</strong></td>
        </tr>
        <tr>
            <td align="center" colspan="2" style="color: chocolate">
                <asp:Label ID="tMessage" runat="server" Visible="False" Width="100%"></asp:Label>
                <asp:HiddenField ID="hdnLib" runat="server" />
            </td>
        </tr>
        <tr>
            <td 
                style="text-align: left">
                Library ID:</td>
            <td
                style="text-align: left">
                <asp:TextBox ID="txtLibraryID" runat="server" ValidationGroup="Library"></asp:TextBox>
                
            </td>
        </tr>
        <tr>
            <td style="text-align: left">
                                Library Name:</td>
            <td>
                <asp:TextBox ID="txtLibraryName" runat="server" Width="213px" 
                    ValidationGroup="Library"></asp:TextBox>
                <asp:RequiredFieldValidator ID="ErrLibName" runat="server" 
                    ControlToValidate="txtLibraryName" ErrorMessage="Name Of Library Required." 
                    SetFocusOnError="True" ToolTip="Name Of Library Required." 
                    ValidationGroup="Library">*</asp:RequiredFieldValidator>
            </td>
        </tr>
        <tr>
            <td style="text-align: left">
                                Library Location:</td>
            <td style="text-align: left">
                <asp:TextBox ID="txtLocation" runat="server" Width="212px"></asp:TextBox></td>
        </tr>
        <tr>
            <td style="text-align: left">
                Parent Library:</td>
            <td style="text-align: left">
                <asp:DropDownList ID="cmbParent" runat="server" AppendDataBoundItems="True" 
                    DataTextField="Library" DataValueField="LibraryID">
                    <asp:ListItem Text="..." Value=""></asp:ListItem>
                </asp:DropDownList>&nbsp;</td>
        </tr>
        <tr>
            <td align="center" colspan="2" style="color: chocolate">
                <asp:Literal ID="MsgPerText" runat="server" EnableViewState="False"></asp:Literal>
            </td>
        </tr>
        
        
        <tr>
            <td align="center" colspan="2">
                <asp:Button ID="btnSave" runat="server" Text="Save" ValidationGroup="Library" 
                    CssClass="button" OnClick="btnSave_Click" />
            
          
                    </td>
           
        </tr>
    </table>
                <asp:GridView ID="LibrariesList" runat="server" AutoGenerateColumns="False" 
                    DataKeyNames="LibraryID" SkinID="gvLibData" 
                    OnRowDeleting="libraryDelete" OnRowEditing="libraryEdit">
                    <Columns>
                        <asp:BoundField DataField="LibraryID" HeaderText="Library ID" />
                        <asp:BoundField DataField="Library" HeaderText="Library Name" />
                        <asp:BoundField DataField="ParentLibrary" HeaderText="Parent Library" />
                        <asp:BoundField DataField="Location" HeaderText="Library Location" />
                        <asp:TemplateField HeaderText="Setup">
                            <ItemTemplate>
                    <a href="LibSetup.aspx?LibraryID=<%# DataBinder.Eval(Container.DataItem, "LibraryID") %>">
                Settings</a>
                </ItemTemplate>
                        </asp:TemplateField>
                        <asp:TemplateField HeaderText="Edit">
                            <ItemTemplate>
                    <asp:LinkButton ID="LinkButton1" runat="server" CausesValidation="False" 
                                    CommandName="Edit"><asp:Image ID="ImgEdit" runat="server" ImageUrl="~/Images/pencil-icon.gif" /></asp:LinkButton>
                        
                </ItemTemplate>
                        </asp:TemplateField>
                        <asp:TemplateField HeaderText="Delete">
                            <ItemTemplate>
                    <asp:LinkButton ID="lbtDelete" runat="server" CausesValidation="False" 
                                    CommandName="Delete" OnClientClick="return confirm('Are you certain you want to delete this Library?\nDelete will not be possible if the Library has been used!');" 
                                    Text="Delete"></asp:LinkButton>
                </ItemTemplate>
                        </asp:TemplateField>
                    </Columns>
                </asp:GridView>
</asp:Content>
