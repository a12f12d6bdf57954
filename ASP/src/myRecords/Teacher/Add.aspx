<%@ Page Language="VB" MasterPageFile="~/myRecords/iRecord.master" AutoEventWireup="true" CodeBehind="Add.aspx.vb" Inherits="myRecords_Teacher_Add" Title="Records: Teacher Details" %><%@ Register Assembly="BasicFrame.WebControls.BasicDatePicker" Namespace="BasicFrame.WebControls" TagPrefix="cc1" %>

<asp:Content ID="Content1" ContentPlaceHolderID="mainContent" Runat="Server">
<asp:HiddenField ID="hdnTeacherID" runat="server" />
<asp:HiddenField ID="hdnEdit" runat="server" />
<div class="Componentheading">Teacher Details</div>
  <table class="admintable">
            <tr>
            <td>
            Teacher ID:</td>
            <td>
            <asp:TextBox ID="txtTeacherID" runat="server" Enabled="false" 
                    Width="189px"></asp:TextBox>
            </td>
            <td >
                    Surname:</td>
                <td>
                    <asp:TextBox ID="txtSurname" runat="server" Width="189px"></asp:TextBox>
                    <asp:RequiredFieldValidator ID="rfvSurname" runat="server" 
                        ControlToValidate="txtSurname" ErrorMessage="Required!"></asp:RequiredFieldValidator>
                </td>
            </tr>          
               <tr>
            <td>
            Title:</td>
            <td>            
                   <asp:DropDownList  
                        ID="dopTitle" runat="server" DataTextField="Title" 
                        DataValueField="ID">
                    </asp:DropDownList>
                <asp:TextBox ID="txtFirstname" runat="server" Width="192px"></asp:TextBox>
                    <asp:RequiredFieldValidator ID="rfvFirstname" runat="server" 
                        ControlToValidate="txtFirstname" ErrorMessage="Required!"></asp:RequiredFieldValidator>
                </td>
                <td >
                    Other Names:</td>
                <td>
                    <asp:TextBox ID="txtOthername" runat="server" Width="189px"></asp:TextBox>
                                    </td>
                
            </tr>
              <tr>
            <td>
            Previous Name:</td>
            <td>
            <asp:TextBox ID="txtPreviousName" runat="server" Width="250px"></asp:TextBox>
            </td>
            <td >
                    Date of Birth:</td>
                <td>
                  <cc1:BasicDatePicker ID="bdpBirthDate" runat="server">
    </cc1:BasicDatePicker><asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" 
                        ControlToValidate="bdpBirthDate" ErrorMessage="Required!"></asp:RequiredFieldValidator>
                </td>
            </tr>
            <tr>
                <td>
                Gender:</td>
                <td>
                <asp:RadioButtonList  
                        ID="radGender" runat="server" RepeatDirection="Horizontal">
                    <asp:ListItem>Male</asp:ListItem>
                    <asp:ListItem>Female</asp:ListItem>
                    </asp:RadioButtonList>
                <asp:RequiredFieldValidator ID="rfvGender" runat="server" 
                        ControlToValidate="radGender" ErrorMessage="Required!"></asp:RequiredFieldValidator>
                </td>
                <td>
                    Status:</td>
                <td>
                    <asp:RadioButtonList  
                        ID="radStatus" runat="server" RepeatDirection="Horizontal">
                    <asp:ListItem>Full time</asp:ListItem>
                    <asp:ListItem>Part time</asp:ListItem>
                    </asp:RadioButtonList>
                    <asp:RequiredFieldValidator ID="rfvStatus" runat="server" 
                        ControlToValidate="radStatus" ErrorMessage="Required!"></asp:RequiredFieldValidator>
                </td>
            </tr>
            <tr>
                <td>
                    Job Title</td>
                <td>
                    <asp:DropDownList  
                        ID="drpJobTitle" runat="server" DataTextField="Position" 
                        DataValueField="PosID">
                    </asp:DropDownList>
                    <asp:RequiredFieldValidator ID="rfvJobTitle" runat="server" 
                        ControlToValidate="drpJobTitle" ErrorMessage="Required!"></asp:RequiredFieldValidator>
                </td>
                <td>
                    Date Of Recruitment:</td>
                <td>
                    <cc1:BasicDatePicker ID="bdpDOR" runat="server">
    </cc1:BasicDatePicker>
                    <asp:RequiredFieldValidator ID="rfvDOR" runat="server" 
                        ControlToValidate="bdpDOR" ErrorMessage="Required!"></asp:RequiredFieldValidator>
                </td>
            </tr>
            <tr>
                <td >
                    Residence:</td>
                <td>
                    <asp:RadioButtonList  
                        ID="radResidence" runat="server" RepeatDirection="Horizontal">
                      <asp:ListItem>On campus</asp:ListItem>
                    <asp:ListItem>Off campus</asp:ListItem>
                    </asp:RadioButtonList>
                </td>
                <td >
                    Postal Address:</td>
                <td>
                    <asp:TextBox ID="txtPost" runat="server" TextMode="MultiLine" 
                        Width="192px"></asp:TextBox>
                </td>
            </tr>
            <tr>
                <td >
                    Email Address:</td>
                <td>
                    <asp:TextBox ID="txtEmail" runat="server" Width="189px"></asp:TextBox>
                    <asp:RequiredFieldValidator ID="rfvEmail" runat="server" 
                        ControlToValidate="txtEmail" ErrorMessage="Required!"></asp:RequiredFieldValidator><br />
                     <asp:RegularExpressionValidator ID="revEmail" runat="server" 
                        ControlToValidate="txtEmail" ErrorMessage="Enter a correct email address!" 
                        ValidationExpression="\w+([-+.']\w+)*@\w+([-.]\w+)*\.\w+([-.]\w+)*"></asp:RegularExpressionValidator>
                </td>
                <td>
                    Phone No:</td>
                <td>
                    <asp:TextBox ID="txtPhone" runat="server" Width="189px"></asp:TextBox>
                    <asp:RequiredFieldValidator ID="rfvPhone" runat="server" 
                        ControlToValidate="txtPhone" ErrorMessage="Required!"></asp:RequiredFieldValidator><br />
                    <asp:CompareValidator ID="cvPhone" runat="server" ControlToValidate="txtPhone" 
                        ErrorMessage="Enter a correct phone number!" Operator="DataTypeCheck" 
                        Type="Integer"></asp:CompareValidator>
                </td>
            </tr>
            <tr>
                <td >
                    Religion:</td>
                <td>
                    <asp:DropDownList  
                        ID="drpReligion" runat="server" DataTextField="Religion" 
                        DataValueField="Religion">
                    </asp:DropDownList>
                </td>
                <td>
                    Marital Status:</td>
                <td>
                    <asp:DropDownList  
                        ID="drpMaritalStatus" runat="server">
                         <asp:ListItem Selected="True">Single</asp:ListItem>
                    <asp:ListItem>Married</asp:ListItem> <asp:ListItem>Divorced</asp:ListItem>
                    </asp:DropDownList>
                </td>
            </tr>
            <tr>
                <td>
                    Country:</td>
                <td>
                    <asp:DropDownList  
                        ID="drpCountry" runat="server" DataValueField="CountryID" 
                        DataTextField="Country">
                    </asp:DropDownList>
                </td>
                <td>
                    Highest Education</td>
                <td>
                    <asp:DropDownList  
                        ID="dopHighestEduction" runat="server" DataValueField="ID" 
                        DataTextField="Level">
                    </asp:DropDownList></td>
            </tr>
              <tr>
                <td>
                    SSNIT No:</td>
                <td>
                    <asp:TextBox ID="txtSSNITNO" runat="server"></asp:TextBox>
                </td>
                <td>
                    SSNIT Name</td>
                <td>
                    <asp:TextBox ID="txtSSNITName" runat="server" 
                        Width="200px"></asp:TextBox></td>
            </tr>
            <tr>
                <td>
                    Teacher's Reg No:</td>
                <td>
                    <asp:TextBox ID="txtRegNo" runat="server"></asp:TextBox>
                    <asp:Button ID="btnSave" runat="server" Text="Next" CssClass="button" 
                        onclick="btnSubmit_Click" CausesValidation="True" />
                </td>
            </tr>
        </table>
</asp:Content>
