Option Strict On
Option Explicit On


Partial Public Class myRecords_Students_Add

    '''<summary>
    '''hdnStudentID control.
    '''</summary>
    Protected hdnStudentID As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''hdnGenerate control.
    '''</summary>
    Protected hdnGenerate As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''hdnUpdate control.
    '''</summary>
    Protected hdnUpdate As Global.System.Web.UI.WebControls.HiddenField

    '''<summary>
    '''hplGuadian control.
    '''</summary>
    Protected hplGuadian As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>
    '''hplEmergency control.
    '''</summary>
    Protected hplEmergency As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>
    '''hplHealthStatus control.
    '''</summary>
    Protected hplHealthStatus As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>
    '''hplPhoto control.
    '''</summary>
    Protected hplPhoto As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>
    '''pnlNav control.
    '''</summary>
    Protected pnlNav As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''txtStudentID control.
    '''</summary>
    Protected txtStudentID As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''reqStdID control.
    '''</summary>
    Protected reqStdID As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''btnCheckID control.
    '''</summary>
    Protected btnCheckID As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''lblCheckID control.
    '''</summary>
    Protected lblCheckID As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''pnlID control.
    '''</summary>
    Protected pnlID As Global.System.Web.UI.WebControls.Panel

    '''<summary>
    '''txtSurname control.
    '''</summary>
    Protected txtSurname As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''StdSurReq control.
    '''</summary>
    Protected StdSurReq As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''txtFirstName control.
    '''</summary>
    Protected txtFirstName As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''StdFirReq control.
    '''</summary>
    Protected StdFirReq As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''txtOtherNames control.
    '''</summary>
    Protected txtOtherNames As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''radGender control.
    '''</summary>
    Protected radGender As Global.System.Web.UI.WebControls.RadioButtonList

    '''<summary>
    '''genReq control.
    '''</summary>
    Protected genReq As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''dbDOB control.
    '''</summary>
    Protected dbDOB As Global.BasicFrame.WebControls.BasicDatePicker

    '''<summary>
    '''DOBReq control.
    '''</summary>
    Protected DOBReq As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''dbDOA control.
    '''</summary>
    Protected dbDOA As Global.BasicFrame.WebControls.BasicDatePicker

    '''<summary>
    '''reqDOA control.
    '''</summary>
    Protected reqDOA As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''txtPostAdd control.
    '''</summary>
    Protected txtPostAdd As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''AddressReq control.
    '''</summary>
    Protected AddressReq As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''txtPhone control.
    '''</summary>
    Protected txtPhone As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtPOB control.
    '''</summary>
    Protected txtPOB As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''POBReq control.
    '''</summary>
    Protected POBReq As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''drpCountry control.
    '''</summary>
    Protected drpCountry As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''lblCity control.
    '''</summary>
    Protected lblCity As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''drpCity control.
    '''</summary>
    Protected drpCity As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''drpLanguage control.
    '''</summary>
    Protected drpLanguage As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''txtPassportNo control.
    '''</summary>
    Protected txtPassportNo As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtNationalID control.
    '''</summary>
    Protected txtNationalID As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''txtEmail control.
    '''</summary>
    Protected txtEmail As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''ImageUpload control.
    '''</summary>
    Protected ImageUpload As Global.System.Web.UI.WebControls.FileUpload

    '''<summary>
    '''txtNotes control.
    '''</summary>
    Protected txtNotes As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''lblPSchInfo control.
    '''</summary>
    Protected lblPSchInfo As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''lblPreSch control.
    '''</summary>
    Protected lblPreSch As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''txtPrevSch control.
    '''</summary>
    Protected txtPrevSch As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''lblPClass control.
    '''</summary>
    Protected lblPClass As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''txtPreClass control.
    '''</summary>
    Protected txtPreClass As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''dopProgram control.
    '''</summary>
    Protected dopProgram As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''drpStudyOption control.
    '''</summary>
    Protected drpStudyOption As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''lblDorm control.
    '''</summary>
    Protected lblDorm As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''drpDorm control.
    '''</summary>
    Protected drpDorm As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''reqDorm control.
    '''</summary>
    Protected reqDorm As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''lblBoardStat control.
    '''</summary>
    Protected lblBoardStat As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''radDayBoarding control.
    '''</summary>
    Protected radDayBoarding As Global.System.Web.UI.WebControls.RadioButtonList

    '''<summary>
    '''reqBoard control.
    '''</summary>
    Protected reqBoard As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''dopScholarship control.
    '''</summary>
    Protected dopScholarship As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''txtTest control.
    '''</summary>
    Protected txtTest As Global.System.Web.UI.WebControls.TextBox

    '''<summary>
    '''drpReligion control.
    '''</summary>
    Protected drpReligion As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''RelReq control.
    '''</summary>
    Protected RelReq As Global.System.Web.UI.WebControls.RequiredFieldValidator

    '''<summary>
    '''dopDeno control.
    '''</summary>
    Protected dopDeno As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''btnContinue control.
    '''</summary>
    Protected btnContinue As Global.System.Web.UI.WebControls.Button
End Class
