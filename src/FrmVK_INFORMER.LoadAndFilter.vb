' Runs the currency-control informer form's lifecycle. On load it adds the current bank's
' registration number to the main group box caption, fills the main list with FillVK_INFORMER_MAIN
' and checks chkStatus. Closing is refused while the isUpdate flag shows an analysis is running.
' The filter button opens a modal filter dialog, then refills the list once it closes.
Imports System.Windows.Forms
Imports BCCAS
Imports BCCAS.Data
Imports ClosedXML.Excel
Imports ClosedXML
Imports System
Imports BCCAS.Data.Report 'пространство имен для формирования отчетов
Imports ELSANOR.Classes.Validate_PS_Klient

Partial Public Class FrmVK_INFORMER
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' While isUpdate is true the user is told why the form can't close, and the close is
    ''' cancelled; otherwise closing goes ahead unchanged.
    ''' </summary>
    Private Sub FrmVK_INFORMER_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        '-----------------------------------------------------------------------------------------------------------------------------------------------
        '-- Запрет на закрытие формы в случае выполнения процесса анализа документов валютного контроля
        '-----------------------------------------------------------------------------------------------------------------------------------------------
        If Me.isUpdate Then
            BCCAS.Message.Information("Внимание!" + vbCrLf + vbCrLf + _
                                      "В данный момент выполняется процесс анализа документов валютного контроля." + vbCrLf + _
                                      "Форму Информера ВК закрыть невозможно.", "Дождитесь завершения процесса анализа документов ВК.", _
                                      "Информер валютного контроля")
            ' Without setting Cancel the form would close in the middle of the document analysis
            ' despite the message.
            e.Cancel = True
        End If
        '-----------------------------------------------------------------------------------------------------------------------------------------------

    End Sub

    ''' <summary>
    ''' The bank number is appended to whatever caption text is already there, so each run of Load
    ''' adds it again.
    ''' </summary>
    Private Sub FrmVK_INFORMER_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-----------------------------------------------------------------------------------------------------------------------------------------------
        '-- Вывод номера текущего Банка на форму, для определения принадлежности 
        'выводимых на данной форме договоров к различным Банкам.
        '-----------------------------------------------------------------------------------------------------------------------------------------------
        Me.gbVK_INFORMER_MAIN.Text = (Me.gbVK_INFORMER_MAIN).Text + " (Регистрационный/порядковый номер Банка: " + BCCAS.Current.Bank.REGNB + ")"
        '-----------------------------------------------------------------------------------------------------------------------------------------------
        FillVK_INFORMER_MAIN()
        Me.chkStatus.Checked = True
    End Sub
    
    Private Sub btnFiltr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFiltr.Click
        Dim FrmVK_INFORMER_Filtr As New FrmVK_INFORMER_Filtr
        ' ShowDialog blocks until the filter dialog closes, so the refill below sees the user's
        ' finished choices.
        FrmVK_INFORMER_Filtr.ShowDialog()
        ' A form shown with ShowDialog is not disposed on close, so it is released here
        ' explicitly.
        FrmVK_INFORMER_Filtr.Dispose()
        ' The list is refilled whatever the dialog result was, since the return value of
        ' ShowDialog is ignored.
        FillVK_INFORMER_MAIN()
    End Sub
 
End Class
