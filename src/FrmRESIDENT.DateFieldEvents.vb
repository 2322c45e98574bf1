' Wires the resident form's date fields to shared input helpers and to a month picker dialog. Text
' boxes pass every text change to FiltrInputDate and every loss of focus to FormatInputDate with
' True, so filtering and formatting rules live in those helpers rather than in each handler. Each
' picker button opens FrmMonth seeded with its field's trimmed text, waits modally, copies back a
' non-empty chosen value, then disposes the dialog. A form-level KeyDown handler reveals an
' address group when F1 is pressed.
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Common

Partial Public Class FrmRESIDENT
    Inherits System.Windows.Forms.Form

#Region "дата"
    ''' <summary>
    ''' dateID_DATE gets only the leave-time formatting here; it has no TextChanged handler
    ''' alongside it.
    ''' </summary>
    Private Sub dateID_DATE_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dateID_DATE.Leave
        FormatInputDate(sender, True)
    End Sub
    ''' <summary>
    ''' Every change to Text reaches FiltrInputDate, whether typed by the user or assigned by the
    ''' picker handlers below.
    ''' </summary>
    Private Sub dateRF_ID_D_BEGIN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dateRF_ID_D_BEGIN.TextChanged
        FiltrInputDate(sender)
    End Sub
    ''' <summary>
    ''' Leave fires as focus moves away, so FormatInputDate runs once editing ends; every Leave
    ''' handler here passes the same True flag.
    ''' </summary>
    Private Sub dateRF_ID_D_BEGIN_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dateRF_ID_D_BEGIN.Leave
        FormatInputDate(sender, True)
    End Sub


    Private Sub dateRF_ID_D_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dateRF_ID_D_END.TextChanged
        FiltrInputDate(sender)
    End Sub
    Private Sub dateRF_ID_D_END_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dateRF_ID_D_END.Leave
        FormatInputDate(sender, True)
    End Sub

    Private Sub dateRF_MCARD_D_BEGIN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dateRF_MCARD_D_BEGIN.TextChanged
        FiltrInputDate(sender)
    End Sub
    Private Sub dateRF_MCARD_D_BEGIN_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dateRF_MCARD_D_BEGIN.Leave
        FormatInputDate(sender, True)
    End Sub


    Private Sub dateRF_MCARD_D_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dateRF_MCARD_D_END.TextChanged
        FiltrInputDate(sender)
    End Sub
    Private Sub dateRF_MCARD_D_END_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dateRF_MCARD_D_END.Leave
        FormatInputDate(sender, True)
    End Sub
    ''' <summary>
    ''' The Handles clause binds this to dateDREG_BANK despite the tb prefix in the method name, so
    ''' the clause decides which control raises it.
    ''' </summary>
    Private Sub tbDREG_BANK_TextChanged(sender As Object, e As EventArgs) Handles dateDREG_BANK.TextChanged
        FiltrInputDate(sender)
    End Sub
    Private Sub tbDREG_BANK_Leave(sender As Object, e As EventArgs) Handles dateDREG_BANK.Leave
        FormatInputDate(sender, True)
    End Sub


    ''' <summary>
    ''' Each picker handler repeats the same steps for a different field.
    ''' </summary>
    Private Sub dateSelectorDGREG_Click(sender As Object, e As EventArgs) Handles dateSelectDGREG.Click
        ' The trimmed text is the dialog's starting value; a field holding only spaces passes an
        ' empty string.
        Dim sDate As String = dateDGREG.Text.Trim
        Dim SelectDate As New FrmMonth(sDate, False)
        ' ShowDialog blocks until FrmMonth closes, so sDate is read only after the user is done
        ' with it.
        SelectDate.ShowDialog()
        ' IIf evaluates both branches and returns Object, which is converted back to String for
        ' Text; when sDate trims to empty, say "   ", the field keeps its current text unchanged.
        dateDGREG.Text = IIf(SelectDate.sDate.Trim.Length > 0, SelectDate.sDate.Trim(), dateDGREG.Text)
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here
        ' after its value has been read.
        SelectDate.Dispose()
    End Sub

    ''' <summary>
    ''' Same picker steps, targeting dateDGR.
    ''' </summary>
    Private Sub dateSelectDGR_Click(sender As Object, e As EventArgs) Handles dateSelectDGR.Click
        Dim sDate As String = dateDGR.Text.Trim
        Dim SelectDate As New FrmMonth(sDate, False)
        SelectDate.ShowDialog()
        dateDGR.Text = IIf(SelectDate.sDate.Trim.Length > 0, SelectDate.sDate.Trim(), dateDGR.Text)
        SelectDate.Dispose()
    End Sub

    ''' <summary>
    ''' Same picker steps, targeting dateD_ROGD.
    ''' </summary>
    Private Sub dateSelectD_ROGD_Click(sender As Object, e As EventArgs) Handles dateSelectD_ROGD.Click
        Dim sDate As String = dateD_ROGD.Text.Trim
        Dim SelectDate As New FrmMonth(sDate, False)
        SelectDate.ShowDialog()
        dateD_ROGD.Text = IIf(SelectDate.sDate.Trim.Length > 0, SelectDate.sDate.Trim(), dateD_ROGD.Text)
        SelectDate.Dispose()

    End Sub

    Private Sub dateSelectID_DATE_Click(sender As Object, e As EventArgs) Handles dateSelectID_DATE.Click
        Dim sDate As String = dateID_DATE.Text.Trim
        Dim SelectDate As New FrmMonth(sDate, False)
        SelectDate.ShowDialog()
        dateID_DATE.Text = IIf(SelectDate.sDate.Trim.Length > 0, SelectDate.sDate.Trim(), dateID_DATE.Text)
        SelectDate.Dispose()

    End Sub

    Private Sub dateSelectRF_ID_D_BEGIN_Click(sender As Object, e As EventArgs) Handles dateSelectRF_ID_D_BEGIN.Click
        Dim sDate As String = dateRF_ID_D_BEGIN.Text.Trim
        Dim SelectDate As New FrmMonth(sDate, False)
        SelectDate.ShowDialog()
        ' Assigning Text raises TextChanged, so a picked value also runs through FiltrInputDate,
        ' while FormatInputDate waits for the field's next Leave.
        dateRF_ID_D_BEGIN.Text = IIf(SelectDate.sDate.Trim.Length > 0, SelectDate.sDate.Trim(), dateRF_ID_D_BEGIN.Text)
        SelectDate.Dispose()

    End Sub


    Private Sub dateSelectRF_ID_D_END_Click(sender As Object, e As EventArgs) Handles dateSelectRF_ID_D_END.Click
        Dim sDate As String = dateRF_ID_D_END.Text.Trim
        Dim SelectDate As New FrmMonth(sDate, False)
        SelectDate.ShowDialog()
        dateRF_ID_D_END.Text = IIf(SelectDate.sDate.Trim.Length > 0, SelectDate.sDate.Trim(), dateRF_ID_D_END.Text)
        SelectDate.Dispose()

    End Sub


    Private Sub dateSelectRF_MCARD_D_BEGIN_Click(sender As Object, e As EventArgs) Handles dateSelectRF_MCARD_D_BEGIN.Click
        Dim sDate As String = dateRF_MCARD_D_BEGIN.Text.Trim
        Dim SelectDate As New FrmMonth(sDate, False)
        SelectDate.ShowDialog()
        dateRF_MCARD_D_BEGIN.Text = IIf(SelectDate.sDate.Trim.Length > 0, SelectDate.sDate.Trim(), dateRF_MCARD_D_BEGIN.Text)
        SelectDate.Dispose()
    End Sub


    ''' <summary>
    ''' Same picker steps, targeting dateRF_MCARD_D_END, whose TextChanged handler above also
    ''' filters the assigned value.
    ''' </summary>
    Private Sub dateSelectRF_MCARD_D_END_Click(sender As Object, e As EventArgs) Handles dateSelectRF_MCARD_D_END.Click
        Dim sDate As String = dateRF_MCARD_D_END.Text.Trim
        Dim SelectDate As New FrmMonth(sDate, False)
        SelectDate.ShowDialog()
        dateRF_MCARD_D_END.Text = IIf(SelectDate.sDate.Trim.Length > 0, SelectDate.sDate.Trim(), dateRF_MCARD_D_END.Text)
        SelectDate.Dispose()
    End Sub


    ''' <summary>
    ''' Same picker steps, targeting dateDREG_BANK, whose assigned value reaches the handlers bound
    ''' at the tbDREG_BANK methods.
    ''' </summary>
    Private Sub dateSelectDREG_BANK_Click(sender As Object, e As EventArgs) Handles dateSelectDREG_BANK.Click
        Dim sDate As String = dateDREG_BANK.Text.Trim
        Dim SelectDate As New FrmMonth(sDate, False)
        SelectDate.ShowDialog()
        dateDREG_BANK.Text = IIf(SelectDate.sDate.Trim.Length > 0, SelectDate.sDate.Trim(), dateDREG_BANK.Text)
        SelectDate.Dispose()
    End Sub

#End Region

    ' Отображение адресов клиента
    Private Sub FrmRESIDENT_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F1 is the only key acted on; the address group is made visible and nothing in this
        ' handler hides it again.
        If e.KeyCode = Keys.F1 Then
            groupPostAdress_18_2_0.Visible = True
        End If
    End Sub

End Class
