Imports ELSANOR.GlobalPar
Imports BCCAS.XmlConverter
Imports BCCAS.Forms

Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine

Imports BCCAS.Styles

Imports BCCAS


Partial Public Class FrmSPR_CONFIRMD_181I
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds a delegate and starts as Nothing. Calling it directly before it is assigned throws
    ''' NullReferenceException, so any call must check it or use ?.Invoke().
    ''' </summary>
    Private _userOperation As Action

    ''' <summary>
    ''' Dim at class level makes these four Private Integer fields, each starting at 0. They are
    ''' 32-bit, so they top out at 2,147,483,647. Assigning the Long PD_ID_GTD_ID with a value above
    ''' that, such as 3,000,000,000, throws OverflowException under VB's default checked
    ''' conversions.
    ''' </summary>
    Dim _resident_id, _ps_id, _spr_id, _pd_id As Integer
    ''' <summary>
    ''' Starts at 0 until assigned, so 0 cannot tell "never saved" apart from a saved value of 0.
    ''' </summary>
    Dim NPP_Saved As Integer

    ''' <summary>
    ''' The violations the check of the document found (CheckSPR_CONFIRMViolations refills it).
    ''' </summary>
    Private DS_VIOLATIONS As New DataSet

    ''' <summary>
    ''' The codes of documents cmbKODD lists (FillCmbKODD refills it).
    ''' </summary>
    Private DS_CONFIRM_DOC As New DataSet

End Class
