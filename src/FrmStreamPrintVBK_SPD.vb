' Designer part of a Windows Forms form that declares a clear button, ten grid text columns, two
' datasets and seven file-name fields of one shared type. The constructor only runs
' InitializeComponent, and Dispose releases the component container before the base form.
Imports System.Drawing.Color, System.Drawing.Font, BCCAS.Constants, System.Text.RegularExpressions
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmStreamPrintVBK_SPD
    Inherits System.Windows.Forms.Form

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnClearD_CLOSE_BEG As System.Windows.Forms.Button
    ''' <summary>
    ''' All ten columns are declared WithEvents, so handlers elsewhere in the class can attach to
    ''' them with Handles clauses.
    ''' </summary>
    Friend WithEvents REC_TYPE As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents N_PS As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents REC_NAMER As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents RESIDENT_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents PS_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents SPR_ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents TYPE_FILE_NAME As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents TELEX As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents ID As BCCAS.Data.GridViewTextBoxColumn
    Friend WithEvents UID As BCCAS.Data.GridViewTextBoxColumn

#Region " Form. Variables "

    ''' <summary>
    ''' Both datasets are created when the field initializers run, before the constructor body, so
    ''' they are never Nothing.
    ''' </summary>
    Dim DS_Groups As New DataSet '  Таблица Группы проiзводственных спр.
    Dim DS_Residents As New DataSet ' Таблица РЕЗИДЕНТОВ для текущих технических условий

    ' структуры в которые копируется содержимое кросс-таблиц
    Dim structFileNameVBK_OPL As [GLOBAL].gFileNameStreamPrint
    Dim structFileNameVBK_UKC As [GLOBAL].gFileNameStreamPrint
    Dim structFileNameVBK_UKK As [GLOBAL].gFileNameStreamPrint
    Dim structFileNameIVBKC As [GLOBAL].gFileNameStreamPrint
    Dim structFileNameIVBKK As [GLOBAL].gFileNameStreamPrint
    Dim structFileNameSPD As [GLOBAL].gFileNameStreamPrint
    Dim structFileNameVBK_UK As [GLOBAL].gFileNameStreamPrint
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only when disposing is True, and only if the
            ' container was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Being in Finally, base disposal still runs if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
