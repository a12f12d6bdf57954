' Supplies a page theme with one linked stylesheet and two GridView skins: one for grids with no
' SkinID, one for grids with SkinID "gvLibData". The constructor fills a dictionary that maps each
' skin key to a ControlSkin, and each ControlSkin wraps a builder function. When ASP.NET themes a
' GridView, it looks up the grid's key through ControlSkins and runs the matching builder. That
' builder passes the grid's TableItemStyle properties to small helper subs, which set colours,
' fonts, alignment and borders.
Option Strict Off
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()> _
Public Class Theme5
    Inherits System.Web.UI.PageTheme

    ''' <summary>
    ''' Holds skin key to ControlSkin entries; the initial size of two matches the two skins added
    ''' in the constructor.
    ''' </summary>
    Private __controlSkins As System.Collections.Specialized.HybridDictionary

    ''' <summary>
    ''' Holds an app-relative stylesheet path that the theme links into every themed page.
    ''' </summary>
    Private __linkedStyleSheets As String()
        
    Private Shared __initialized As Boolean
    
    ''' <summary>
    ''' A skin key built from the GridView type and an empty SkinID is the default skin, so it
    ''' applies to every GridView that sets no SkinID.
    ''' </summary>
    Private Shared __BuildControl__control2_skinKey As Object = System.Web.UI.PageTheme.CreateSkinKey(GetType(System.Web.UI.WebControls.GridView), "")
    
    ''' <summary>
    ''' This skin applies only to grids whose SkinID is exactly "gvLibData"; a grid with a misspelt
    ''' SkinID gets neither skin.
    ''' </summary>
    Private Shared __BuildControl__control7_skinKey As Object = System.Web.UI.PageTheme.CreateSkinKey(GetType(System.Web.UI.WebControls.GridView), "gvLibData")
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        Me.__controlSkins = New System.Collections.Specialized.HybridDictionary(2)
        Me.__linkedStyleSheets = New String() {"~/App_Themes/Theme5/css/template.css"}
        Me.__controlSkins.Item(__BuildControl__control2_skinKey) = New System.Web.UI.ControlSkin(GetType(System.Web.UI.WebControls.GridView), AddressOf Me.__BuildControl__control2)
        Me.__controlSkins.Item(__BuildControl__control7_skinKey) = New System.Web.UI.ControlSkin(GetType(System.Web.UI.WebControls.GridView), AddressOf Me.__BuildControl__control7)
        ' Only this line reads or writes the shared flag: the first construction sets it to true.
        If Not (__initialized) Then
            __initialized = true
        End if
    End Sub
    
    Protected Overrides ReadOnly Property AppRelativeTemplateSourceDirectory() As String
        Get
            ' Relative URLs in skins resolve against this directory, which assumes the site runs
            ' under /velveRia.
            Return "/velveRia/App_Themes/Theme5/"
        End Get
    End Property
    
    Protected Overrides ReadOnly Property ControlSkins() As System.Collections.IDictionary
        Get
            ' ASP.NET searches this dictionary by skin key when it applies the theme to a control.
            Return Me.__controlSkins
        End Get
    End Property
    
    Protected Overrides ReadOnly Property LinkedStyleSheets() As String()
        Get
            Return Me.__linkedStyleSheets
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control3(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        ' Header cells get RGB (0,51,255) blue with bold white text.
        __ctrl.BackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(51,Byte),Integer), CType(CType(255,Byte),Integer))
        __ctrl.ForeColor = System.Drawing.Color.White
        __ctrl.Font.Bold = true
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control4(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        ' Pager cells get RGB (110,110,110) grey with white text and centred content.
        __ctrl.BackColor = System.Drawing.Color.FromArgb(CType(CType(110,Byte),Integer), CType(CType(110,Byte),Integer), CType(CType(110,Byte),Integer))
        __ctrl.ForeColor = System.Drawing.Color.White
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control5(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.BackColor = System.Drawing.Color.FromArgb(CType(CType(102,Byte),Integer), CType(CType(153,Byte),Integer), CType(CType(255,Byte),Integer))
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control6(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        ' Selected rows get a pale RGB (192,192,255) background.
        __ctrl.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer))
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control2(ByVal ctrl as Control) As Control
        ' The cast is valid because this builder is registered only for GridView. The default skin
        ' styles the header, pager, alternating and selected rows, and leaves RowStyle alone.
        With CType(ctrl,WebControls.GridView)
            __BuildControl__control3(.HeaderStyle)
            __BuildControl__control4(.PagerStyle)
            __BuildControl__control5(.AlternatingRowStyle)
            __BuildControl__control6(.SelectedRowStyle)
        End With
        ' Returns the same control instance, which the helper subs have just changed in place.
        Return ctrl
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control8(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.Font.Bold = true
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control9(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        __ctrl.HorizontalAlign = System.Web.UI.WebControls.HorizontalAlign.Center
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control10(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        ' Ordinary rows get a 1-pixel solid border in RGB (95,117,88), the same colour the
        ' alternating rows use.
        __ctrl.BorderColor = System.Drawing.Color.FromArgb(CType(CType(95,Byte),Integer), CType(CType(117,Byte),Integer), CType(CType(88,Byte),Integer))
        __ctrl.BorderStyle = System.Web.UI.WebControls.BorderStyle.Solid
        __ctrl.BorderWidth = New System.Web.UI.WebControls.Unit(1, System.Web.UI.WebControls.UnitType.Pixel)
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub __BuildControl__control11(ByVal __ctrl As System.Web.UI.WebControls.TableItemStyle)
        ' Alternating rows add an RGB (221,221,221) light grey background on top of the same
        ' border as ordinary rows.
        __ctrl.BackColor = System.Drawing.Color.FromArgb(CType(CType(221,Byte),Integer), CType(CType(221,Byte),Integer), CType(CType(221,Byte),Integer))
        __ctrl.BorderColor = System.Drawing.Color.FromArgb(CType(CType(95,Byte),Integer), CType(CType(117,Byte),Integer), CType(CType(88,Byte),Integer))
        __ctrl.BorderStyle = System.Web.UI.WebControls.BorderStyle.Solid
        __ctrl.BorderWidth = New System.Web.UI.WebControls.Unit(1, System.Web.UI.WebControls.UnitType.Pixel)
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function __BuildControl__control7(ByVal ctrl as Control) As Control
        With CType(ctrl,WebControls.GridView)
            ' Sets a CSS class so stylesheet rules can target grids that use this skin; unlike the
            ' default skin, this one sets no header colours.
            .CssClass = "libData"
            __BuildControl__control8(.HeaderStyle)
            __BuildControl__control9(.PagerStyle)
            __BuildControl__control10(.RowStyle)
            __BuildControl__control11(.AlternatingRowStyle)
        End With
        Return ctrl
    End Function
End Class
End Namespace
