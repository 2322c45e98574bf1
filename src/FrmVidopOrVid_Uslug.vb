''' <summary>
''' Shows a list of codes in one of three modes chosen by the form's Tag, and returns the code the
''' user picks. The constructor stores the operation date and the optional flag that the loader
''' needs. Load clears the shared sKOD, fills ListKOD through the matching Read_* function, and
''' preselects sKODForFind if the caller set it. The Select button, or a double-click, takes the
''' code part of the chosen line, puts it in sKOD and closes the form, so the caller reads sKOD
''' after the form closes.
''' </summary>
Public Class FrmVidopOrVid_Uslug

    ''' <summary>
    ''' Set by the caller before the form is shown. Load selects the first list line that starts
    ''' with this text, ignoring case.
    ''' </summary>
    Public sKODForFind As String = ""
    Dim sD_OPER As String = ""
    Dim sPR_VBK As String = ""


    ''' <summary>
    ''' D_OPER is passed only to the List_KODOP loader, and PR_VBK only to the List_VID_USLUG
    ''' loader.
    ''' </summary>
    Public Sub New(ByVal D_OPER As String, Optional ByVal PR_VBK As String = "")

        ' Этот вызов требуется конструктору форм Windows Forms.
        InitializeComponent()

        ' Добавьте все инициализирующие действия после вызова InitializeComponent().
        sD_OPER = D_OPER
        sPR_VBK = PR_VBK

    End Sub

    Private Sub FrmVIDOP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim iRET As Integer
        Dim iPOS As Integer
        Dim MyDataSet As New DataSet

        ListKOD.Items.Clear()
        ' Cleared first, so closing without a selection leaves sKOD empty.
        sKOD = ""

        ' Tag must hold one of the three names; otherwise no loader runs, iRET stays 0 and the
        ' list stays empty.
        Select Case Me.Tag.ToString.Trim.ToUpper
            Case "List_KODOP".ToUpper
                '-Визуальное оформление окна----------------------------
                Me.Text = "Список кодов видов валютных операций"
                '-------------------------------------------------------
                iRET = Read_VIDOP_ForCheckedListBox(ListKOD, sD_OPER)
            Case "List_VID_USLUG".ToUpper
                '-Визуальное оформление окна----------------------------
                Me.Text = "Список кодов видов работ, услуг, передачи информации, результатов интеллектуальной деятельности, операций неторгового характера"
                '-------------------------------------------------------
                iRET = Read_VID_USLUG_ForCheckedListBox(ListKOD, MyDataSet, sPR_VBK)
            Case "List_F402_KODOP".ToUpper
                '-Визуальное оформление окна----------------------------
                Me.Text = "Список кодов видов операций для 0409402 формы"
                '-------------------------------------------------------
                iRET = Read_F402_KODOP_ForCheckedListBox(ListKOD, MyDataSet)
        End Select

        ' A nonzero result means the load failed, so any partly filled list is cleared and no
        ' preselection is made.
        If iRET <> 0 Then
            ListKOD.Items.Clear()
            Exit Sub
        End If

        '-Определим позицию в списке--------------------------------
        If sKODForFind.Trim.Length > 0 Then
            iPOS = ListKOD.FindString(sKODForFind.Trim)
            If iPOS >= 0 Then
                ListKOD.SelectedIndex = iPOS
            End If
        End If
        '-----------------------------------------------------------
    End Sub

    Private Sub btnFindKOD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindKOD.Click
        Dim frmFind As FrmFindInCmb = New FrmFindInCmb

        frmFind.ChkRegistr.Visible = False
        frmFind.btnFindUp.Visible = False
        frmFind.sButtonFindText = "Найти"
        frmFind.btnFindDown.Image = Nothing
        frmFind.ObjectFind = ""
        frmFind.sHeader = "Поиск кода"
        frmFind.ShowDialog()

        Dim bISFnd As Boolean = False

        '-Найдем строку, содержащую искомый текст-------------------
        Dim iPOS As Integer = ListKOD.FindString(frmFind.tbFindText.Text.Trim)
        If iPOS >= 0 Then
            ListKOD.SelectedIndex = iPOS
            bISFnd = True
        End If

        If bISFnd = False Then
            MsgBox("Информация не найдена.", MsgBoxStyle.Information, frmFind.Text)
        End If
        ' Disposed only after tbFindText has been read.
        frmFind.Dispose()
        '-----------------------------------------------------------
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' With no selection, the form closes and sKOD stays empty.
        If ListKOD.SelectedIndex >= 0 Then
            Dim sTMP As String = ""
            Select Case Me.Tag.ToString.Trim.ToUpper
                Case "List_KODOP".ToUpper
                    If ListKOD.SelectedItem.ToString.Trim.Length >= 5 Then
                        ' Takes the first five characters, for example "10100 Sale" gives "10100".
                        sKOD = ListKOD.SelectedItem.ToString.Substring(0, 5)
                    End If
                Case "List_VID_USLUG".ToUpper
                    If ListKOD.SelectedItem.ToString.Trim.Length > 0 Then
                        sTMP = ListKOD.SelectedItem.ToString.Trim
                        ' Takes the text before the first hyphen. For example, "1234 - text" gives
                        ' an index of 5, the slice "1234 ", and then "1234".
                        sKOD = ListKOD.SelectedItem.ToString.Substring(0, sTMP.IndexOf("-")).Trim
                    End If
                Case "List_F402_KODOP".ToUpper
                    If ListKOD.SelectedItem.ToString.Trim.Length > 0 Then
                        sTMP = ListKOD.SelectedItem.ToString.Trim
                        sKOD = ListKOD.SelectedItem.ToString.Substring(0, sTMP.IndexOf("-")).Trim
                    End If
            End Select
        End If
        Me.Close()
    End Sub

    Private Sub ListKODOP_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListKOD.DoubleClick
        ' A double-click runs the same selection path as the Select button.
        btnSelect.PerformClick()
    End Sub
End Class
