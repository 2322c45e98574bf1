' Declares the fields of a partial Windows Forms form: per-instance identifiers and state, plus a
' grid and table style shared across instances.
Imports BCCAS
Imports BCCAS.Data
Partial Public Class FrmDOGOVOR_Credit
    Inherits System.Windows.Forms.Form
    Private _userOperation As Action
    Private _resident_id As Integer
    Private _dog_id As Integer
    Private _dog_npp As Integer
    ''' <summary>
    ''' Shared fields, so every open instance of this form uses the same grid reference.
    ''' </summary>
    Public Shared FGridOPLATA As System.Windows.Forms.DataGrid
    Public Shared tsGridOPLATA As DataGridTableStyle
    Private strVidDOG_BeforEdit As String
    Private components As System.ComponentModel.IContainer
End Class
