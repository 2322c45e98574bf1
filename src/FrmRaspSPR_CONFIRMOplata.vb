' Declares a Windows Forms dialog's controls (a tab control with three pages, two grids with their
' text-box columns, buttons, labels and text boxes) and the private identifiers, counters and
' flags the form keeps as state, and releases the component container when the form is disposed.
' Because the class is Partial, these declarations merge at compile time with any other Partial
' declaration of the same class. Every control field is declared WithEvents, so event wiring
' follows the field, not the control instance.
Imports System.Diagnostics.Eventing.Reader
Imports System.Web
Imports BCCAS.Data

Partial Public Class FrmRaspSPR_CONFIRMOplata
    Inherits System.Windows.Forms.Form

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because each control field is WithEvents, assigning a new control to it moves any
    ''' Handles-clause handlers to the new instance, and setting it to Nothing detaches them.
    ''' </summary>
    Friend WithEvents ToolTipKODD As System.Windows.Forms.ToolTip
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents GBoxRaspred As System.Windows.Forms.GroupBox
    Friend WithEvents TxtRasp_VALK As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TxtRasp_SUMK_Ostatok As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents TxtRasp_SUMK_Raspred_All As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TabPageAuto As System.Windows.Forms.TabPage
    Friend WithEvents TabPageHand As System.Windows.Forms.TabPage
    Friend WithEvents LbCountHandRasp As System.Windows.Forms.Label
    Friend WithEvents TxtSumCancelRasp As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents TxtSumRasp As System.Windows.Forms.TextBox
    Friend WithEvents LbCountHandNotRasp As System.Windows.Forms.Label
    Friend WithEvents btnHandCancel As System.Windows.Forms.Button
    Friend WithEvents btnHandRasp As System.Windows.Forms.Button
    Friend WithEvents LbCountAutoRasp As System.Windows.Forms.Label
    Friend WithEvents btnAutoCancel As System.Windows.Forms.Button
    Friend WithEvents LbCountAutoNotRasp As System.Windows.Forms.Label
    Friend WithEvents btnAutoRasp As System.Windows.Forms.Button
    Friend WithEvents TxtVALK As System.Windows.Forms.TextBox
    Friend WithEvents TxtNameVALK As System.Windows.Forms.TextBox
    Friend WithEvents TxtSUMK As System.Windows.Forms.TextBox
    Friend WithEvents TxtVALP As System.Windows.Forms.TextBox
    Friend WithEvents TxtNameVALP As System.Windows.Forms.TextBox
    Friend WithEvents TxtSUMP As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtD_REFER As System.Windows.Forms.TextBox
    Friend WithEvents LblTxtSumCancelRasp As System.Windows.Forms.Label
    Friend WithEvents GBAutoNotRasp As System.Windows.Forms.GroupBox
    Friend WithEvents GBAutoRasp As System.Windows.Forms.GroupBox
    Friend WithEvents GBHandNotRasp As System.Windows.Forms.GroupBox
    Friend WithEvents GBHandRasp As System.Windows.Forms.GroupBox
    Friend WithEvents TabPageNull As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtN_PS As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tbD_KONTR As System.Windows.Forms.TextBox
    Friend WithEvents tbN_KONTR As System.Windows.Forms.TextBox
    Friend WithEvents GBoxPDInf As System.Windows.Forms.GroupBox
    Friend WithEvents GBoxKontrInf As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Both grids use the GridView type from BCCAS.Data. The A_ prefixed columns that follow number
    ''' fifteen and the AN_ prefixed ones number eleven. The AN_ set repeats the first eleven A_
    ''' names, from OPL_ID to SUM_RASPR_THIS_PD, and has no counterparts for D_RASPR_THIS_PD,
    ''' SUM_OST, VALP and SUMP.
    ''' </summary>
    Friend WithEvents gridAuto As Global.BCCAS.Data.GridView
    Friend WithEvents gridAutoN As Global.BCCAS.Data.GridView
    Friend WithEvents A_OPL_ID As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents A_N_PS As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents A_NPP As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents A_DIRECTION As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents A_KODOP As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents A_TYPE As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents A_D_REFER As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents A_VALK As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents A_SUMK As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents A_SUM_RASPR_ALL As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents A_SUM_RASPR_THIS_PD As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents A_D_RASPR_THIS_PD As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents A_SUM_OST As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents A_VALP As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents A_SUMP As Global.BCCAS.Data.GridViewTextBoxColumn
    ''' <summary>
    ''' The AN_ columns mirror the A_ names one for one, so a change to a shared column name or
    ''' order must be made in both sets to keep them aligned.
    ''' </summary>
    Friend WithEvents AN_OPL_ID As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents AN_N_PS As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents AN_NPP As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents AN_DIRECTION As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents AN_KODOP As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents AN_TYPE As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents AN_D_REFER As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents AN_VALK As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents AN_SUMK As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents AN_SUM_RASPR_ALL As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents AN_SUM_RASPR_THIS_PD As Global.BCCAS.Data.GridViewTextBoxColumn

    ''' <summary>
    ''' Until assigned, the three Integer identifiers read as 0 and _vid_kontr reads as Nothing, not
    ''' an empty string, so code reading them must allow for those defaults.
    ''' </summary>
    Private _resident_id As Integer
    Private _pd_id As Integer
    Private _dog_id As Integer
    Private _vid_kontr As String

    ''' <summary>
    ''' The two row counts and the three intCountP counters all start at 0. Nothing here resets
    ''' them, so any reuse of the same form instance carries earlier values forward.
    ''' </summary>
    Private GridsRaspRowCount As Integer
    Private GridsNotRaspRowCount As Integer
    Private intCountPForAction As Integer
    Private intCountPFinishedOK As Integer
    Private intCountPFinishedBAD As Integer

    ''' <summary>
    ''' blnStopAction starts as False. strSUMMA_ITOGO holds a Decimal despite its prefix, so it
    ''' starts at 0 and takes part in arithmetic without string conversion. intTYPE_PD starts at 0.
    ''' </summary>
    Private blnStopAction As Boolean
    Private strSUMMA_ITOGO As Decimal
    Private intTYPE_PD As Integer

    'Форма переопределяет dispose для очистки списка компонентов.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, not during finalization. The
        ' container is released only in that case, and the IsNot Nothing test guards against a
        ' form that never created one.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's own window handle and child controls are
        ' released whether or not a container existed.
        MyBase.Dispose(disposing)
    End Sub

End Class
