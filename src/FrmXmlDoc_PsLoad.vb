' Declares the controls for the form's designer partial: grid columns for resident and nonresident
' names, bank, dates, load status and error text, and labels and a link for an XSD and a format.
' It also holds a DataTable field, and its Dispose releases the designer component container.
Option Strict On
Option Explicit On
Imports System.ComponentModel
Imports System.Web.UI
Imports System.Xml.Schema
Imports BCCAS.Data

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmXmlDoc_PsLoad
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RESIDENT_NAME As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NONRESIDENT_NAME As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' The columns from here through XDOC use the BCCAS.Data GridViewTextBoxColumn type, unlike the
    ''' two name columns above, which use the standard Windows Forms column.
    ''' </summary>
    Friend WithEvents ACCEPT_BANK As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ACCEPT_DATE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents CLOSE_DATE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents CLOSE_OSN As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ALREADY_LOAD As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ALL_ERRORS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents XSD_ERRORS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents XDOC As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents linkXSD As System.Windows.Forms.LinkLabel
    Friend WithEvents lbXSD As System.Windows.Forms.Label
    Friend WithEvents txtFormat As System.Windows.Forms.Label
    Friend WithEvents lbFormat As System.Windows.Forms.Label

    Private DT As DataTable

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base Form cleanup runs even if disposing the container throws.
        Try
            ' Components are released only on explicit disposal, not when called with disposing
            ' False, and only if a container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
