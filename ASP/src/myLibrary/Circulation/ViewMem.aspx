<%@ Page Language="VB" MasterPageFile="~/myLibrary/Lib.master" AutoEventWireup="true" CodeBehind="ViewMem.aspx.vb" Inherits="myLibrary_Circulation_ViewMem" Title="Untitled Page" %>

<asp:Content ContentPlaceHolderID="headContent" runat="server">
</asp:Content>

<asp:Content ContentPlaceHolderID="mainContent" runat="server">
    <script type="text/javascript" src="../../../Scripts/Scripts.js"></script>
    <asp:HiddenField ID="hdnMemID" runat="server" />
    <asp:HiddenField ID="hdnMemType" runat="server" />
    <h2>Member Information</h2>

    <table width="100%">
      <tr>
        <td>
    <table cellspacing="0" cellpadding="3" border="0">
        <tr>
            <th valign="top" align="left">
                Member Profile:</th>
        </tr>
        <tr>
        <td width="5%">
            <asp:Panel ID="pnlPassport" runat="server">
            <asp:FormView ID="fmViewPassport" runat="server" DataSourceID="ObjectDataSource1" CellPadding="0" BorderWidth="0px">
                <ItemTemplate>
					<table border="0" cellpadding="0" cellspacing="0" class="photo-frame">
						<tr>
							<td class="topx--"></td>
							<td class="top-x-"></td>
							<td class="top--x"></td>
						</tr>
						<tr>
							<td class="midx--"></td>
							<td><a href='#'>
								<img src="../../PhotoHandler.ashx?MemID=<%#HttpUtility.UrlEncode(Convert.ToString(Eval("Parameter"), System.Globalization.CultureInfo.CurrentCulture))%>&Size=M" style="border:4px solid white" alt='Photo of <%#HttpUtility.HtmlAttributeEncode(Convert.ToString(Eval("Parameter"), System.Globalization.CultureInfo.CurrentCulture))%>' /></a></td>
							<td class="mid--x"></td>
						</tr>
						<tr>
							<td class="botx--"></td>
							<td class="bot-x-"></td>
							<td class="bot--x"></td>
						</tr>
					</table>
				</ItemTemplate>
            </asp:FormView>
        </asp:Panel>
        <asp:ObjectDataSource ID="ObjectDataSource1" runat="server" SelectMethod="GetParameter" TypeName="VelveRia.Classes.Utilities.GetUser" OldValuesParameterFormatString="original_{0}">
                <SelectParameters>
                    <asp:ControlParameter ControlID="hdnMemID" Name="parameter" PropertyName="Value" 
                        Type="String" />
                </SelectParameters>
            </asp:ObjectDataSource>
            </td>
        </tr>
        <tr>
            <td>Name:</td>
            <td><asp:Label ID="lblName" runat="server" /></td>
        </tr>
        <tr>
            <td>Address:</td>
            <td><asp:Label ID="lblAddress" runat="server"/></td>
        </tr>
        <tr>
            <td>Card Number:</td>
            <td><asp:Label ID="lblCardNum" runat="server"/></td>
        </tr>
        <tr>
            <td>Classification:</td>
            <td><asp:Label ID="lblClassification" runat="server"/></td>
        </tr>
        <tr>
            <td>Phone:</td>
            <td><asp:Label ID="lblPhone" runat="server"/></td>
        </tr>
        <tr>
            <td>Email Address:</td>
            <td><asp:Label ID="lblEmail" runat="server"/></td>
        </tr>
    </table>
            </td>
            <td>
                <asp:PlaceHolder ID="plStats" runat="server"></asp:PlaceHolder>
            </td>
      </tr>
    </table>
    <p>&nbsp;</p>
    <table class="libTable">
      <tr>
        <td class="libTable">
            <asp:textbox id="txtCheckBarCode" runat="server" /><a href="javascript:popSecondaryLarge('/velveRia/myLibrary/Opac/Default.aspx?lookup=Y')">Search</a>
            <asp:Button ID="btnCheckout" runat="server" OnClick="btnCheckout_Click" Text="Check Out" />
        </td>
      </tr>
    </table>
    <p>&nbsp;</p>
    <p>Bibliographies Currently Checked Out: <a href="javascript:popSecondary('/velveRia/myLibrary/Circulation/MemPrint.aspx?MbrID=<%=HttpUtility.UrlEncode(HttpUtility.JavaScriptStringEncode(HttpUtility.UrlEncode(hdnMemID.Value)))%>')">print checkouts</a></p>
    <asp:GridView  ID="grdCheckoutList" runat="server" SkinID="gvLibData" 
                       EmptyDataText="No Bibliographies currently Checked Out" 
                       DataKeyNames="BarcodeNm" AutoGenerateColumns="False" Width="100%" 
                       onrowdeleting="checkOut_Renew">
                <Columns>
                    <asp:BoundField DataField="Checkout" HeaderText="Checked Out" >
                    <ItemStyle Width="10%" />
                    </asp:BoundField>
                    <asp:BoundField DataField="Material" HeaderText="Type">
                    <ItemStyle Width="5%" />
                    </asp:BoundField>
                    <asp:BoundField DataField="Title" HeaderText="Title" >
                    <ItemStyle Width="50%" />
                    </asp:BoundField>
                    <asp:BoundField DataField="Author" HeaderText="Author" >
                    <ItemStyle Width="20%" />
                    </asp:BoundField>
                    <asp:BoundField DataField="BarcodeNm" HeaderText="Barcode" >
                    <ItemStyle Width="5%" />
                    </asp:BoundField>
                    <asp:BoundField DataField="DueDate" HeaderText="Due Back" >
                    <ItemStyle Width="10%" />
                    </asp:BoundField>
                    <asp:BoundField DataField="DaysLate" HeaderText="Late(Days)" >
                    <ItemStyle Width="10%" />
                    </asp:BoundField>
                    <asp:TemplateField HeaderText="Renewal">
                        <ItemTemplate>
                    <asp:LinkButton ID="lbtnRenew" runat="server" CommandName="Delete">Renew Item</asp:LinkButton>
                </ItemTemplate>
                    </asp:TemplateField>
                </Columns>
            </asp:GridView>
    <p>&nbsp;</p>
    <table class="libTable">
      <tr>
        <th valign="top" align="left">
          Place Hold:    </th>
      </tr>
      <tr>
        <td class="libTable">
          Barcode Number: 
            <asp:textbox id="txtHoldBarcode" runat="server" /><a href="javascript:popSecondaryLarge('/velveRia/myLibrary/Opac/Default.aspx?lookup=Y')">Search</a>
            <asp:Button ID="btnHold" runat="server" OnClick="btnHold_Click" Text="Hold" />
        </td>
      </tr>
    </table>
    <p>&nbsp;</p>
    <asp:GridView ID="grdHoldList" runat="server" SkinID="gvLibData" 
                       DataKeyNames="BibID, CopyID, HoldID" AutoGenerateColumns="False" 
            onrowdeleting="removeHold">
                <Columns>
                    <asp:BoundField DataField="PlacedHold" HeaderText="Placed on Hold" >
                    </asp:BoundField>
                    <asp:BoundField DataField="Material" HeaderText="Material" >
                    </asp:BoundField>
                    <asp:BoundField DataField="Title" HeaderText="Title" >
                    </asp:BoundField>
                    <asp:BoundField DataField="BarcodeNm" HeaderText="Barcode" >
                    </asp:BoundField>
                    <asp:BoundField DataField="Author" HeaderText="Author" >
                    </asp:BoundField>
                    <asp:BoundField DataField="Status" HeaderText="Status" >
                    </asp:BoundField>
                    <asp:BoundField DataField="DueDate" HeaderText="Due Back" >
                    </asp:BoundField>
                    <asp:TemplateField HeaderText="Function">
                        <ItemTemplate>
                    <asp:LinkButton ID="lbtnRemove" runat="server" CommandName="Delete" 
                                OnClientClick="return confirm('Sure you want to Remove this Hold Request?')">Remove Hold</asp:LinkButton>
                </ItemTemplate>
                    </asp:TemplateField>
                </Columns>
                </asp:GridView>
    </div>
    <div id="aside">
        
    </div>
</asp:Content>
