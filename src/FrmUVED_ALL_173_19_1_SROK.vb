' Declares the fields of one part of a Windows Forms form class: a data table, three gFileNameUVED
' structures, string fields, and WithEvents controls that include a BCCAS.Data grid with eleven
' text columns.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports System.IO.Directory
Imports System.IO.Path
Imports ELSANOR.GLOBAL
Imports ClosedXML.Excel
Imports System.Web

Partial Public Class FrmUVED_ALL_173_19_1_SROK
    Inherits System.Windows.Forms.Form

    Private CurrentColumn As Integer 'Текущая позиция колонки в GridDock

    Private DT_173_19_1_SROK As DataTable

    ''' <summary>
    ''' These are three separate gFileNameUVED values, so the VBK and DETAILS file names are held
    ''' apart from the main one rather than sharing a single structure.
    ''' </summary>
    Private structFileNameUVED_ALL_173_19_1_SROK As gFileNameUVED
    Private structFileNameUVED_ALL_173_19_1_SROK_VBK As gFileNameUVED
    Private structFileNameUVED_ALL_173_19_1_SROK_DETAILS As gFileNameUVED

    Private PR_REZ As String
    Private PR_NOTREZ As String

    Private TYPE_B As String
    Private TYPE_F As String
    Private TYPE_I As String
    Private TYPE_P As String
    Private TYPE_U As String

    ''' <summary>
    ''' WithEvents lets methods bind to these controls' events with Handles clauses, and assigning a
    ''' new control to the field moves those bindings to it.
    ''' </summary>
    Friend WithEvents btnMonth_DATE_MAKE As System.Windows.Forms.Button
    Friend WithEvents mskDays_S As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents mskDays_PO As System.Windows.Forms.MaskedTextBox
    Friend WithEvents chk173_1_3_PROC As System.Windows.Forms.CheckBox
    Friend WithEvents chk173_1_3_OSN As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' This field is Private, unlike the Friend controls around it, so only code inside this class
    ''' can reach it.
    ''' </summary>
    Private WithEvents btnTunerHelp As System.Windows.Forms.PictureBox
    Friend WithEvents GbDopFiles As System.Windows.Forms.GroupBox
    Friend WithEvents chk173_Details As System.Windows.Forms.CheckBox
    Friend WithEvents ckkVBK As System.Windows.Forms.CheckBox
    Friend WithEvents btn173_Details As System.Windows.Forms.Button
    Friend WithEvents btnVBK As System.Windows.Forms.Button

    Friend WithEvents rbtnPDF As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnDOC As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' The Global prefix makes the lookup of BCCAS.Data start at the root namespace, so it cannot
    ''' resolve against a name nested inside ELSANOR.
    ''' </summary>
    Friend WithEvents GridDoc As Global.BCCAS.Data.GridView
    ''' <summary>
    ''' Each grid column is a WithEvents field, so its events can also be handled in the class.
    ''' </summary>
    Friend WithEvents BANK_ID As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents RESIDENT_ID As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMER As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents NAMER_S As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents TELEX As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents INN As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents KPP As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents POST_ADRESS As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SERVICE_OFFICE As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PS_COUNT As Global.BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents DATE_MAKE As Global.BCCAS.Data.GridViewTextBoxColumn

#Region "Declaration"


#End Region

End Class
