' Handles the main MDI form's combo drawing, menu settings, launching of the companion programs,
' and the tray notifier, which runs on a timer. Print-setting menus mirror global flags both ways.
' TunerMenuItems copies the flags into check marks, and each click handler sets its flag and check
' marks together. A timer calls CheckErrorsInBD, which compares the VK.isErrorsInBD result with
' the value kept from the last call, then shows or hides the tray icon and balloon.
' SetVK_INF_Interval turns a code string into a timer period and check marks in two parallel
' menus. The remaining handlers open modal dialogs or MDI children.
Imports System.IO
Imports BCCAS

Partial Public Class FrmMainNew
    Inherits Form

#Region "combo"
    ''' <summary>
    ''' Owner-draws each combo item's N_PS text in a colour chosen by the first matching rule, so
    ''' the order of the branches is the priority. Example: a row with both PRIZ_NOT_USE and D_CLOSE
    ''' set draws gray, not green, and a row with none of the checked columns set draws black.
    ''' </summary>
    Private Sub cbmUK_DrawItem(sender As Object, e As DrawItemEventArgs) Handles cmbUK.DrawItem
        ' An index of -1 means there is no item to draw, so nothing is painted.
        If e.Index >= 0 Then
            ' Items must be DataRowView, so the combo has to be bound to a DataView or DataTable;
            ' any other item type makes this cast throw.
            Dim row As DataRowView = CType(cmbUK.Items(e.Index), DataRowView)
            Dim colorBrush As Brush
            ' при выборе пункта списка
            If (e.State.HasFlag(DrawItemState.Selected) And cmbUK.DroppedDown) Then
                colorBrush = New SolidBrush(Color.White)
                ' действующий     DOG_CLOSE invalid_date
                ' и не проверен   DOG_PROVERKA    null
            ElseIf (IsDBNull(row("D_LOAD")) = False) And (IsDBNull(row("D_AUTHORISE"))) Then
                colorBrush = New SolidBrush(Color.Blue)
                ' подано на ограничение/приостановление            SYS_NOT_USE is not null
            ElseIf (IsDBNull(row("PRIZ_NOT_USE")) = False) Then
                colorBrush = New SolidBrush(Color.Gray)
                ' закрыт        DOG_CLOSE invalid_date
            ElseIf (IsDBNull(row("D_CLOSE")) = False) Then
                colorBrush = New SolidBrush(Color.Green)
                ' устарел        D_END <= System trunc sysdate
            ElseIf (IsDBNull(row("D_END")) = False) AndAlso (CDate(row("D_END")) <= Current.Date) Then
                colorBrush = New SolidBrush(Color.Purple)
                ' отправлен на проверку
                ' если  B.DOG_PROVERKA is not null and  (B.DOG_PROVERKA>A.DTCR or  A.DTWR is not null)    
            ElseIf (IsDBNull(row("CHECK_321P")) = False) Then
                colorBrush = New SolidBrush(Color.Red)
            Else
                ' новый
                colorBrush = New SolidBrush(Color.Black)
            End If
            ' The background is repainted only while the list is dropped down; in the closed edit
            ' area the text is drawn over the existing background.
            If cmbUK.DroppedDown Then
                e.DrawBackground()
            End If
            e.Graphics.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
            ' A new brush is created for every item drawn, so it is disposed right after the text
            ' is drawn.
            e.Graphics.DrawString(row("N_PS").ToString(), e.Font, colorBrush, e.Bounds)
            colorBrush.Dispose()
        End If
    End Sub
#End Region

#Region "applications"

    ''' <summary>
    ''' Проверить наличие приложений VK
    ''' </summary>
    ''' <remarks>Проверка наличия файлов приложений VK перед отображением пунктов меню</remarks>
    Private Sub CheckBCCASAppExists()
        ' Валютный контроль
        If Not (File.Exists(gAppBCCASPath & "\VK.exe")) Then
            mnuVK.Enabled = False
            btnVK.Enabled = False
        End If
        ' Валютный контроль по 138
        If Not (File.Exists(gAppBCCASPath & "\VK_138.exe")) Then
            mnuVK_138.Enabled = False
            btnVK_138.Enabled = False
        End If

        ' Нормативно-справочная информация
        If Not (File.Exists(gAppBCCASPath & "\NSI.exe")) Then
            mnuNSI.Enabled = False
            btnNSI.Enabled = False
        End If

        ' Генератор запросов
        If Not (File.Exists(gAppBCCASPath & "\Query.exe")) Then
            mnuQuery.Enabled = False
            btnQuery.Enabled = False
        End If

        ' Настройка заданий для выполнения по расписанию
        If Not (File.Exists(gAppBCCASPath & "\JOBS_ADMIN.exe")) Then
            mnuJobs.Enabled = False
            btnJOBS.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Настройка пунктов меню
    ''' </summary>
    Private Sub TunerMenuItems()

        ' Builds a three-way choice from two flags, with confirm taking precedence: confirm true
        ' gives Confirm; print true with confirm false gives Yes; both false gives No.
        ' MnuPrintSignVBKConfirm_Click sets both flags true, and this order reads that state back
        ' as Confirm.
        If (blnConfirm_Podpis_VBK = True) Then
            MnuPrintSignVBKYes.Checked = False
            MnuPrintSignVBKNo.Checked = False
            MnuPrintSignVBKConfirm.Checked = True

        ElseIf (blnPrint_Podpis_VBK = True) Then
            MnuPrintSignVBKYes.Checked = True
            MnuPrintSignVBKNo.Checked = False
            MnuPrintSignVBKConfirm.Checked = False
        Else
            MnuPrintSignVBKYes.Checked = False
            MnuPrintSignVBKNo.Checked = True
            MnuPrintSignVBKConfirm.Checked = False
        End If

        ' Each remaining yes/no pair is driven by one flag, so exactly one item of each pair ends
        ' up checked.
        If blnPrint_Podpis_PS Then
            MnuPrintSignPSYes.Checked = True
            MnuPrintSignPSNo.Checked = False
        Else
            MnuPrintSignPSYes.Checked = False
            MnuPrintSignPSNo.Checked = True
        End If

        If blnPrint_Podpis_SPR_PD Then
            MnuPrintSignSPR_PD_Yes.Checked = True
            MnuPrintSignSPR_PD_No.Checked = False
        Else
            MnuPrintSignSPR_PD_Yes.Checked = False
            MnuPrintSignSPR_PD_No.Checked = True
        End If

        If blnPrint_Podpis_SPR_VO Then
            MnuPrintSignSPR_VO_Yes.Checked = True
            MnuPrintSignSPR_VO_No.Checked = False
        Else
            MnuPrintSignSPR_VO_Yes.Checked = False
            MnuPrintSignSPR_VO_No.Checked = True
        End If

        ' ДВУХСТОРОННЯЯ ПЕЧАТЬ
        If blnPrintDuplex Then
            MnuPrintDuplexOn.Checked = True
            MnuPrintDuplexOff.Checked = False
        Else
            MnuPrintDuplexOn.Checked = False
            MnuPrintDuplexOff.Checked = True
        End If

        ' For both column-31 choices, flag true means the DOPSOGL item is checked and false means
        ' the KONTR item is.
        MnuPrintGr31VBK_N_KONTR.Checked = Not blnPrint_GR31VBK_N_DOPSOGL
        MnuPrintGr31VBK_N_DOPSOGL.Checked = blnPrint_GR31VBK_N_DOPSOGL
        MnuPrintGr31PS_N_KONTR.Checked = Not blnPrint_GR31PS_N_DOPSOGL
        MnuPrintGr31PS_N_DOPSOGL.Checked = blnPrint_GR31PS_N_DOPSOGL

        ' Шрифт надписей граф и заголовка в формы печати документа
        If LabelsBold Then
            mnuFontNormal.Checked = False
            mnuFontBold.Checked = True
        Else
            mnuFontNormal.Checked = True
            mnuFontBold.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Выход из приложения
    ''' </summary>
    Private Sub VK_Exit()
        ' Nothing is saved or closed unless the user answers Yes.
        If Message.Question("Вы действительно хотите выйти из приложения """ & Current.Application.Name & """ ?", "", True) = DialogResult.Yes Then

            ' сохраняем в глобальные переменные
            sStartWight = Me.Width
            sStartHeight = Me.Height
            s_Top = Me.Top
            s_Left = Me.Left
            ' Window state is stored as a code: "2" for maximised, "0" for minimised, "1" for
            ' normal.
            If Me.WindowState = FormWindowState.Maximized Then
                s_WinStatus = "2"
            ElseIf Me.WindowState = FormWindowState.Minimized Then
                s_WinStatus = "0"
            Else
                s_WinStatus = "1"
            End If

            ' сохраняем настройки
            SaveAndExit()

            ' The tray icon is hidden and disposed before the process ends; otherwise Windows can
            ' leave a dead icon in the notification area until the pointer passes over it.
            If Not (niVK_INFORMER Is Nothing) Then
                niVK_INFORMER.Visible = False
                niVK_INFORMER.Icon = Nothing
                niVK_INFORMER.Dispose()
                niVK_INFORMER = Nothing
            End If

            Current.Application.Exit()
            ' Environment.Exit(0) ends the process with exit code 0, whatever the preceding Exit
            ' call leaves running.
            Environment.Exit(0)
        End If
    End Sub


#Region "Приложения"
    ''' <summary>
    ''' Builds the path as gAppBCCASPath\name.exe, the same path CheckBCCASAppExists tests, and
    ''' starts it with the current user's command-line arguments.
    ''' </summary>
    Private Sub OpenVKApp(appExeFileName As String, appName As String)
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The call returns at once and the new process runs on its own. The arguments from
            ' Current.User are passed apart from the exe's path, which may hold spaces. Failures to
            ' start come back as exceptions and are shown with appName.
            Process.Start(gAppBCCASPath & "\" & appExeFileName & ".exe", Current.User.MakeCommandLineArgs())
        Catch ex As Exception
            ' The cursor is reset before the error box so the user does not see a wait cursor over
            ' the message.
            Cursor.Current = Cursors.Default
            Message.Error("Ошибка при запуске приложения """ & appName & """.", ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Открытие WinWord файла.
    ''' </summary>
    ''' <param name="fileName">Название файла для открытия.</param>
    Private Sub OpenWordFile(fileName As String)
        ' A missing file only produces an information message; an existing one is passed to
        ' VK.ViewWinWordFile.
        If Not (File.Exists(fileName)) Then
            Message.Information("Файл " & fileName & " не найден.", "")
        Else
            VK.ViewWinWordFile(fileName)
        End If
    End Sub

#End Region


#Region "VK_INFORMER"

    ''' <summary>
    ''' Проверка наличия ошибок, и установка таймера
    ''' </summary>
    ''' <remarks>если VK_INFORMER_ON='1', то запустить процедуру проверки наличия ошибок и изменений с последнего обновления</remarks>
    Private Sub CheckErrorsInBD(Optional FromTimer As Boolean = False)

        ' When VK_INFORMER_ON is false, nothing happens at all: the icon, the timer and the stored
        ' detection value keep their state. The result of VK.isErrorsInBD is read as follows: "-1"
        ' means notifications are switched off, an empty string means nothing was found, and any
        ' other string is a marker compared with the previous call.
        If VK_INFORMER_ON Then
            Dim res As String = VK.isErrorsInBD()

            ' -1 значит выбран пункт "не уведомлять об изменениях"
            If (res = "-1") AndAlso (VK_INF_D_DETECTION <> "-1") Then
                SetVK_INF_Interval("-1")
            End If

            ' Trace: the stored value is "-1", the new result is "X", and
            ' VK_INF_IntervalCheckUpdate is still "1" from before. The call below restores the
            ' one-hour timer and re-enables the interval menu.
            If (res <> "-1") AndAlso (VK_INF_D_DETECTION = "-1") Then
                ' Если ранее выбрали пункт "не уведомлять об изменениях",
                ' то после отмены выбора этого пункта - необходимо выставить какой-то интервал
                SetVK_INF_Interval(VK_INF_IntervalCheckUpdate)
            End If

            ' The icon is shown only for a non-empty marker other than "-1"; both other cases hide
            ' it in the Else branch.
            If (res.Length > 0) AndAlso (res <> "-1") Then

                ' показываем VK_INFORMER, если свернут...
                If Not (niVK_INFORMER.Visible) Then
                    niVK_INFORMER.Visible = True
                End If

                ' Появился новый запрос - выводится уведомление
                If (FromTimer = False) Or (VK_INF_D_DETECTION.Length = 0) Or (VK_INF_D_DETECTION <> res) Then
                    ' The argument is the balloon timeout in milliseconds (30 seconds).
                    niVK_INFORMER.ShowBalloonTip(30000)
                End If
            Else
                ' запрос пуст, или выбрали пункт "не уведомлять об изменениях" - прячем VK_INFORMER...
                niVK_INFORMER.Visible = False
            End If

            ' The marker is stored only after the comparisons above. Storing it earlier would make
            ' every timer tick look unchanged and suppress the balloon.
            VK_INF_D_DETECTION = res

        End If

    End Sub

    ''' <summary>
    ''' Tray icon events can still arrive while a modal dialog is open, so open forms are searched
    ''' by name. If the informer form is already open, the click is ignored so no second copy
    ''' appears.
    ''' </summary>
    Private Sub niVK_INFORMER_BalloonTipClicked(sender As Object, e As EventArgs) Handles niVK_INFORMER.BalloonTipClicked
        For Each frm As Form In Application.OpenForms()
            If frm.Name = "FrmVK_INFORMER" Then
                Exit Sub
            End If
        Next frm
        ' открываем форму "VK_INFORMER"
        Dim frmInformer As New FrmVK_INFORMER
        frmInformer.ShowDialog()
    End Sub

    Private Sub niVK_INFORMER_MouseClick(sender As Object, e As MouseEventArgs) Handles niVK_INFORMER.MouseClick
        ' Only the left button opens the informer form; other buttons do nothing here.
        If e.Button = MouseButtons.Left Then
            ' открываем форму "VK_INFORMER"
            For Each frm As Form In Application.OpenForms()
                If frm.Name = "FrmVK_INFORMER" Then
                    Exit Sub
                End If
            Next frm
            ' открываем форму "VK_INFORMER"
            Dim frmInformer As New FrmVK_INFORMER
            frmInformer.ShowDialog()
        End If
    End Sub

    Private Sub TimerVK_INFORMER_Tick(sender As Object, e As EventArgs) Handles TimerVK_INFORMER.Tick
        ' Passing True makes CheckErrorsInBD show a balloon only when the detected marker differs
        ' from the stored one.
        CheckErrorsInBD(True)
    End Sub

    Private Sub mnuVK_INFORMER_Show_Click(sender As Object, e As EventArgs) Handles mnuVK_INFORMER_Show.Click
        ' открываем форму "VK_INFORMER"
        For Each frm As Form In Application.OpenForms()
            If frm.Name = "FrmVK_INFORMER" Then
                Exit Sub
            End If
        Next frm
        ' открываем форму "VK_INFORMER"
        Dim frmInformer As New FrmVK_INFORMER
        frmInformer.ShowDialog()
    End Sub

    ''' <summary>
    ''' Открытие pdf документа
    ''' </summary>
    Private Sub mnuVK_INF_Messages_Click(sender As Object, e As EventArgs) Handles mnuVK_INF_Messages.Click

        ' The PDF is expected in the same folder as the companion programs. Failures from the
        ' viewer call are caught and reported with the file path.
        Dim fileName As String = gAppBCCASPath & "\VK_INF_Messages.pdf"

        Try
            Dim i_Hwnd As IntPtr = IntPtr.Zero
            VK.ShowByViewerFromReestr(fileName, i_Hwnd, False)

        Catch ex As Exception
            Message.Error("Ошибка при открытии файла: " & fileName & " .", ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' These handlers pass code strings rather than durations: "0" is 30 minutes, "1" is 1 hour,
    ''' "2" is 1.5 hours and "3" is 3 hours.
    ''' </summary>
    Private Sub mnuVK_INF_3h_Click(sender As Object, e As EventArgs) Handles mnuVK_INF_3h.Click
        SetVK_INF_Interval("3")
    End Sub

    Private Sub mnuVK_INF_1h30m_Click(sender As Object, e As EventArgs) Handles mnuVK_INF_1h30m.Click
        SetVK_INF_Interval("2")
    End Sub

    Private Sub mnuVK_INF_30m_Click(sender As Object, e As EventArgs) Handles mnuVK_INF_30m.Click
        SetVK_INF_Interval("0")
    End Sub

    Private Sub mnuVK_INF_1h_Click(sender As Object, e As EventArgs) Handles mnuVK_INF_1h.Click
        SetVK_INF_Interval("1")
    End Sub

    ''' <summary>
    ''' Процедура устанавливает интервал проверки, и таймер
    ''' </summary>
    ''' <param name="interval">
    ''' -1 = "не уведомлять об изменениях",
    ''' 0 = "30 минут",
    ''' 1 = "1час",
    ''' 2 = "1час 30 минут",
    ''' 3 = "3 часа",
    ''' </param>
    Private Sub SetVK_INF_Interval(ByVal interval As String)

        ' выбран ли режим отображения?
        If (interval = "-1") Then
            ' The interval submenu is disabled in "-1" mode and enabled for every other string,
            ' including unrecognised ones.
            mnuInfUpdateInterval.Enabled = False
        Else
            mnuInfUpdateInterval.Enabled = True
        End If

        ' Each case checks one item and unchecks the other three in both parallel menus
        ' (mnuVK_INF_* and mnuInf_*), so the two menus always show the same choice.
        Select Case interval
            Case "-1"
                ' In "-1" mode the timer keeps polling every minute, so a change back from "-1" is
                ' noticed. The early exit leaves the check marks and VK_INF_IntervalCheckUpdate
                ' unchanged, so the earlier interval can be restored.
                TimerVK_INFORMER.Interval = 60000
                Exit Sub

            Case "0"
                ' 30 минут отмечаем как активный
                mnuVK_INF_30m.Checked = True
                mnuVK_INF_1h.Checked = False
                mnuVK_INF_1h30m.Checked = False
                mnuVK_INF_3h.Checked = False

                ' установка таймера в 1800000 (1800 сек = 30 мин)
                TimerVK_INFORMER.Interval = 1800000

                ' отмечаем пункты меню
                mnuInf_30m.Checked = True
                mnuInf_1h.Checked = False
                mnuInf_1h30m.Checked = False
                mnuInf_3h.Checked = False

            Case "1"
                ' 1h отмечаем как активный
                mnuVK_INF_1h.Checked = True
                mnuVK_INF_30m.Checked = False
                mnuVK_INF_1h30m.Checked = False
                mnuVK_INF_3h.Checked = False

                ' 1h,   интервал 3600000 (3600 сек = 1h)
                TimerVK_INFORMER.Interval = 3600000

                ' отмечаем пункты меню
                mnuInf_1h.Checked = True
                mnuInf_30m.Checked = False
                mnuInf_1h30m.Checked = False
                mnuInf_3h.Checked = False

            Case "2"
                ' 1h30m  отмечаем как активный
                mnuVK_INF_1h30m.Checked = True
                mnuVK_INF_30m.Checked = False
                mnuVK_INF_1h.Checked = False
                mnuVK_INF_3h.Checked = False

                ' 1h30m,   интервал 5400000 (5400 сек = 1h30m)
                TimerVK_INFORMER.Interval = 5400000

                ' отмечаем пункты меню
                mnuInf_1h30m.Checked = True
                mnuInf_30m.Checked = False
                mnuInf_1h.Checked = False
                mnuInf_3h.Checked = False

            Case "3"
                ' 3h  отмечаем как активный
                mnuVK_INF_3h.Checked = True
                mnuVK_INF_30m.Checked = False
                mnuVK_INF_1h.Checked = False
                mnuVK_INF_1h30m.Checked = False

                ' 3h,   интервал 10800000 (10800 сек = 3h)
                TimerVK_INFORMER.Interval = 10800000

                ' отмечаем пункты меню
                mnuInf_3h.Checked = True
                mnuInf_30m.Checked = False
                mnuInf_1h.Checked = False
                mnuInf_1h30m.Checked = False
        End Select

        ' An unrecognised code such as "5" matches no case: the timer period and check marks stay
        ' as they were, but the code is still stored here.
        VK_INF_IntervalCheckUpdate = interval

    End Sub

#End Region

#End Region

    Private Sub mnuFind_Click(sender As Object, e As EventArgs) Handles mnuFind.Click

        ' Lists the MDI child types that the global search can start from.
        Dim MDIForm As New List(Of MDI.MDIForm) From {
            MDI.MDIForm.Residents,
            MDI.MDIForm.Dogovor,
            MDI.MDIForm.UK,
            MDI.MDIForm.SPD,
            MDI.MDIForm.PD,
            MDI.MDIForm.Oplata}

        ' When the active child's type is in the list, that type is passed to the search;
        ' otherwise the enum value 0 is passed. Example: with an accounts child active, the search
        ' opens with 0.
        ShowGlobalSearch(If(MDIForm.Contains(MDI.GetMDIFormType(Me.ActiveMdiChild)), CType(MDI.GetMDIFormType(Me.ActiveMdiChild), MDI.MDIForm), 0))

    End Sub

    Private Sub mnuSystemCalendar_Click(sender As Object, e As EventArgs) Handles mnuSystemCalendar.Click
        Dim SysCalendar As New FrmSystemCalendar
        SysCalendar.ShowDialog()
    End Sub

    Private Sub mnuCalcDate_Click(sender As Object, e As EventArgs) Handles mnuCalcDate.Click
        Dim CalcDate As New FrmTimerCalc
        CalcDate.ShowDialog()
    End Sub

#Region "tuner"

    ''' <summary>
    ''' Настройка каталогов
    ''' </summary>
    Private Sub mnuSettingsDir_Click(sender As Object, e As EventArgs) Handles mnuSettingsDir.Click
        Dim TunerDir As New FrmTunerDir()
        TunerDir.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each settings handler below updates its global flag and its pair of check marks together,
    ''' the same mapping TunerMenuItems uses when the menus are first set up.
    ''' </summary>
    Private Sub MnuPrintDuplexOn_Click(sender As Object, e As EventArgs) Handles MnuPrintDuplexOn.Click
        MnuPrintDuplexOn.Checked = True
        MnuPrintDuplexOff.Checked = False
        blnPrintDuplex = True
    End Sub

    Private Sub MnuPrintDuplexOff_Click(sender As Object, e As EventArgs) Handles MnuPrintDuplexOff.Click
        MnuPrintDuplexOn.Checked = False
        MnuPrintDuplexOff.Checked = True
        blnPrintDuplex = False
    End Sub

    Private Sub MnuPrintSignPSYes_Click(sender As Object, e As EventArgs) Handles MnuPrintSignPSYes.Click
        blnPrint_Podpis_PS = True
        MnuPrintSignPSYes.Checked = True
        MnuPrintSignPSNo.Checked = False
    End Sub

    Private Sub MnuPrintSignPSNo_Click(sender As Object, e As EventArgs) Handles MnuPrintSignPSNo.Click
        blnPrint_Podpis_PS = False
        MnuPrintSignPSYes.Checked = False
        MnuPrintSignPSNo.Checked = True
    End Sub

    ''' <summary>
    ''' Yes means print without confirmation: print is set true and confirm false. The signature
    ''' dialog then opens so the signature can be set up.
    ''' </summary>
    Private Sub MnuPrintSignVBKYes_Click(sender As Object, e As EventArgs) Handles MnuPrintSignVBKYes.Click
        blnPrint_Podpis_VBK = True
        blnConfirm_Podpis_VBK = False
        MnuPrintSignVBKYes.Checked = True
        MnuPrintSignVBKNo.Checked = False
        MnuPrintSignVBKConfirm.Checked = False
        Dim frm As New FrmPodpisVBK
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' No clears both flags, which TunerMenuItems reads back as the No item.
    ''' </summary>
    Private Sub MnuPrintSignVBKNo_Click(sender As Object, e As EventArgs) Handles MnuPrintSignVBKNo.Click
        blnPrint_Podpis_VBK = False
        blnConfirm_Podpis_VBK = False
        MnuPrintSignVBKYes.Checked = False
        MnuPrintSignVBKNo.Checked = True
        MnuPrintSignVBKConfirm.Checked = False
    End Sub

    ''' <summary>
    ''' Confirm sets both flags true, matching the precedence TunerMenuItems gives to confirm. It
    ''' opens the same signature dialog as Yes.
    ''' </summary>
    Private Sub MnuPrintSignVBKConfirm_Click(sender As Object, e As EventArgs) Handles MnuPrintSignVBKConfirm.Click
        blnConfirm_Podpis_VBK = True
        blnPrint_Podpis_VBK = True
        MnuPrintSignVBKYes.Checked = False
        MnuPrintSignVBKNo.Checked = False
        MnuPrintSignVBKConfirm.Checked = True
        Dim frm As New FrmPodpisVBK
        frm.ShowDialog()
    End Sub

    Private Sub MnuPrintKolontitul_Click(sender As Object, e As EventArgs) Handles MnuPrintKolontitul.Click
        Dim frm As New FrmKolontitul
        frm.ShowDialog()
    End Sub

    Private Sub MnuPrintSignSPR_PD_Yes_Click(sender As Object, e As EventArgs) Handles MnuPrintSignSPR_PD_Yes.Click
        blnPrint_Podpis_SPR_PD = True
        MnuPrintSignSPR_PD_Yes.Checked = True
        MnuPrintSignSPR_PD_No.Checked = False
    End Sub

    Private Sub MnuPrintSignSPR_PD_No_Click(sender As Object, e As EventArgs) Handles MnuPrintSignSPR_PD_No.Click
        blnPrint_Podpis_SPR_PD = False
        MnuPrintSignSPR_PD_Yes.Checked = False
        MnuPrintSignSPR_PD_No.Checked = True
    End Sub

    ''' ЗАМЕНА БЛАНКА
    Private Sub MnuPrintSPD_D_ACCEPT_Click(sender As Object, e As EventArgs) Handles MnuPrintSPD_D_ACCEPT.Click
        ' The constructor argument selects which document's form is replaced; the SVO handler
        ' further down passes "SVO".
        Dim frm As New FrmPrintSPR("SPD")
        frm.ShowDialog()
    End Sub

    Private Sub MnuPrintLOGO_Click(sender As Object, e As EventArgs) Handles MnuPrintLOGO.Click
        Dim frm As New FrmPrintImage
        frm.ShowDialog()
    End Sub

    Private Sub MnuPrintSignSPR_VO_Yes_Click(sender As Object, e As EventArgs) Handles MnuPrintSignSPR_VO_Yes.Click
        blnPrint_Podpis_SPR_VO = True
        MnuPrintSignSPR_VO_Yes.Checked = True
        MnuPrintSignSPR_VO_No.Checked = False
    End Sub

    Private Sub MnuPrintSignSPR_VO_No_Click(sender As Object, e As EventArgs) Handles MnuPrintSignSPR_VO_No.Click
        blnPrint_Podpis_SPR_VO = False
        MnuPrintSignSPR_VO_Yes.Checked = False
        MnuPrintSignSPR_VO_No.Checked = True
    End Sub

    ''' ЗАМЕНА БЛАНКА
    Private Sub MnuPrintSVO_D_ACCEPT_Click(sender As Object, e As EventArgs) Handles MnuPrintSVO_D_ACCEPT.Click
        Dim frm As New FrmPrintSPR("SVO")
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' A false flag selects the contract-number item (KONTR) for column 31 of VBK; the PS handlers
    ''' below follow the same rule.
    ''' </summary>
    Private Sub MnuPrintGr31VBK_N_KONTR_Click(sender As Object, e As EventArgs) Handles MnuPrintGr31VBK_N_KONTR.Click
        blnPrint_GR31VBK_N_DOPSOGL = False
        MnuPrintGr31VBK_N_KONTR.Checked = True
        MnuPrintGr31VBK_N_DOPSOGL.Checked = False
    End Sub

    Private Sub MnuPrintGr31VBK_N_DOPSOGL_Click(sender As Object, e As EventArgs) Handles MnuPrintGr31VBK_N_DOPSOGL.Click
        blnPrint_GR31VBK_N_DOPSOGL = True
        MnuPrintGr31VBK_N_KONTR.Checked = False
        MnuPrintGr31VBK_N_DOPSOGL.Checked = True
    End Sub

    Private Sub MnuPrintGr31PS_N_KONTR_Click(sender As Object, e As EventArgs) Handles MnuPrintGr31PS_N_KONTR.Click
        blnPrint_GR31PS_N_DOPSOGL = False
        MnuPrintGr31PS_N_KONTR.Checked = True
        MnuPrintGr31PS_N_DOPSOGL.Checked = False
    End Sub

    Private Sub MnuPrintGr31PS_N_DOPSOGL_Click(sender As Object, e As EventArgs) Handles MnuPrintGr31PS_N_DOPSOGL.Click
        blnPrint_GR31PS_N_DOPSOGL = True
        MnuPrintGr31PS_N_KONTR.Checked = False
        MnuPrintGr31PS_N_DOPSOGL.Checked = True
    End Sub

    ''' <summary>
    ''' Шрифт надписей граф и заголовка в формы печати
    ''' </summary>
    Private Sub mnuFontNormal_Click(sender As Object, e As EventArgs) Handles mnuFontNormal.Click
        ' LabelsBold is the single flag behind this pair; TunerMenuItems reads it back the same
        ' way.
        mnuFontNormal.Checked = True
        mnuFontBold.Checked = False
        LabelsBold = False
    End Sub

    ''' <summary>
    ''' Шрифт надписей граф и заголовка в формы печати
    ''' </summary>
    Private Sub mnuFontBold_Click(sender As Object, e As EventArgs) Handles mnuFontBold.Click
        mnuFontNormal.Checked = False
        mnuFontBold.Checked = True
        LabelsBold = True
    End Sub

    ''' <summary>
    ''' Настройка получения доп. инф. по 4512-У
    ''' </summary>
    Private Sub mnuSettings4512U_Click(sender As Object, e As EventArgs) Handles mnuSettings4512U.Click
        Dim frmTuner As New FrmTunerExt4512U()
        frmTuner.ShowDialog()
    End Sub

#End Region

#Region "Применения"
    ''' Валютный контроль
    Private Sub mnuVK_Click(sender As Object, e As EventArgs) Handles mnuVK.Click
        ' Each program handler passes the exe base name and a display name; the display name
        ' appears only in the error message if the start fails.
        OpenVKApp("VK", "Валютный контроль")
    End Sub

    ''' Валютный контроль по 138И
    Private Sub mnuVK_138_Click(sender As Object, e As EventArgs) Handles mnuVK_138.Click
        OpenVKApp("VK_138", "Валютный контроль (138-И)")
    End Sub


    ''' Нормативно справочная информация
    Private Sub mnuNSI_Click(sender As Object, e As EventArgs) Handles mnuNSI.Click
        OpenVKApp("NSI", "Нормативно-справочная информация")
    End Sub

    ''' Генератор запросов
    Private Sub mnuQuery_Click(sender As Object, e As EventArgs) Handles mnuQuery.Click
        OpenVKApp("Query", "Генератор запросов")
    End Sub

    ''' Формирование заданий
    Private Sub mnuJobs_Click(sender As Object, e As EventArgs) Handles mnuJobs.Click
        OpenVKApp("JOBS_ADMIN", "Настройка заданий для выполнения по расписанию")
    End Sub

#End Region

#Region "Окна"
    ''' ОКНА:Каскадом
    Private Sub mnuWndCascade_Click(sender As Object, e As EventArgs) Handles mnuWndCascade.Click
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub

    ''' Расположить окна горизонтально
    Private Sub mnuWndHorizontal_Click(sender As Object, e As EventArgs) Handles mnuWndHorizontal.Click
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    ''' Расположить окна вертикально
    Private Sub mnuWndVertical_Click(sender As Object, e As EventArgs) Handles mnuWndVertical.Click
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub

    ''' Завершить все
    Private Sub mnuWndCloseAll_Click(sender As Object, e As EventArgs) Handles mnuWndCloseAll.Click
        ' Each child's Close may be cancelled by its own closing handler, so some children can
        ' remain open afterwards.
        For Each frmChild As Form In Me.MdiChildren
            frmChild.Close()
        Next
    End Sub
#End Region

#Region "Выход"
    Private Sub mnuExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click
        ' Goes through VK_Exit, so the user is asked to confirm before anything is saved.
        VK_Exit()
    End Sub
#End Region

#Region "Классификаторы"
    ''' КЛАССИФИКАТОРЫ:Банки
    Private Sub mnuBanks_Click(sender As Object, e As EventArgs) Handles mnuBanks.Click
        ' Banks open through SelectBank rather than OpenMDIForm, unlike the other directory items.
        SelectBank(False)
    End Sub

    Private Sub mnuUpolnomB_Click(sender As Object, e As EventArgs) Handles mnuUpolnomB.Click
        OpenMDIForm(MDI.MDIForm.UpolnomB)
    End Sub

    Private Sub mnuGroups_Click(sender As Object, e As EventArgs) Handles mnuGroups.Click
        OpenMDIForm(MDI.MDIForm.Groups)
    End Sub

    Private Sub mnuResidents_Click(sender As Object, e As EventArgs) Handles mnuResidents.Click
        OpenMDIForm(MDI.MDIForm.Residents)
    End Sub

    Private Sub mnuUpolmonR_Click(sender As Object, e As EventArgs) Handles mnuUpolmonR.Click
        OpenMDIForm(MDI.MDIForm.UpolnomR)
    End Sub

    Private Sub mnuSchet_Click(sender As Object, e As EventArgs) Handles mnuSchet.Click
        OpenMDIForm(MDI.MDIForm.Scheta)
    End Sub

    Private Sub mnuZarubezhSchet_Click(sender As Object, e As EventArgs) Handles mnuZarubezhSchet.Click
        ' Foreign accounts open as a modal dialog instead of an MDI child.
        Dim ZarSchet As New FrmZARUBEZH_SCHET
        ZarSchet.ShowDialog()
    End Sub

    Private Sub mnuPartners_Click(sender As Object, e As EventArgs) Handles mnuPartners.Click
        OpenMDIForm(MDI.MDIForm.InPart)
    End Sub

    Private Sub mnuPartnerBanks_Click(sender As Object, e As EventArgs) Handles mnuPartnerBanks.Click
        OpenMDIForm(MDI.MDIForm.InPartBanks)
    End Sub

    Private Sub mnuThirdParty_Click(sender As Object, e As EventArgs) Handles mnuThirdParty.Click
        OpenMDIForm(MDI.MDIForm.ThirdParty)
    End Sub

    Private Sub mnuDogovor_Click(sender As Object, e As EventArgs) Handles mnuDogovor.Click
        OpenMDIForm(MDI.MDIForm.Dogovor)
    End Sub

#End Region

#Region "Документы"

    ''' <summary>
    ''' Document items open MDI children by enum value; OpenMDIForm decides how each child is shown.
    ''' </summary>
    Private Sub mnuUK_Click(sender As Object, e As EventArgs) Handles mnuUK.Click
        OpenMDIForm(MDI.MDIForm.UK)
    End Sub

    Private Sub mnuOplata_Click(sender As Object, e As EventArgs) Handles mnuOplata.Click
        OpenMDIForm(MDI.MDIForm.Oplata)
    End Sub

    Private Sub mnuPD_Click(sender As Object, e As EventArgs) Handles mnuPD.Click
        OpenMDIForm(MDI.MDIForm.PD)
    End Sub

    Private Sub mnuSprConfirm_Click(sender As Object, e As EventArgs) Handles mnuSprConfirm.Click
        OpenMDIForm(MDI.MDIForm.SPD)
    End Sub

    Private Sub mnuVO_Click(sender As Object, e As EventArgs) Handles mnuVO.Click
        OpenMDIForm(MDI.MDIForm.VO)
    End Sub

    Private Sub mnuSprValOpr_Click(sender As Object, e As EventArgs) Handles mnuSprValOpr.Click
        OpenMDIForm(MDI.MDIForm.SVO)
    End Sub

    Private Sub mnuGraficFiles_Click(sender As Object, e As EventArgs) Handles mnuGraficFiles.Click
        OpenMDIForm(MDI.MDIForm.GraficFiles)
    End Sub

#End Region

    Private Sub mnuLogInOut_Click(sender As Object, e As EventArgs) Handles mnuLogInOut.Click
        Dim frmLog As New FrmLOG_IN_OUT()
        frmLog.ShowDialog()
    End Sub

#Region "Отчеты"
    ''' <summary>
    ''' Runs every time the Reports menu opens, so item visibility always follows the current bank's
    ''' values. The extra reports appear only when REGNB equals "1637/0000" exactly.
    ''' </summary>
    Private Sub mnuReports_DropDownOpening(sender As Object, e As EventArgs) Handles mnuReports.DropDownOpening
        If Current.Bank.REGNB = "1637/0000" Then
            mnuAddReports.Visible = True
            sepAddReports.Visible = True
        Else
            mnuAddReports.Visible = False
            sepAddReports.Visible = False
        End If
        ' Requires gBankRegNumber to have at least four characters, because Substring(0, 4) throws
        ' on shorter strings. Example: "1623/0001" shows both load-type items.
        If gBankRegNumber.Substring(0, 4) = "1623" Then
            mnu664TypeLoad.Visible = True
            mnu402TypeLoad.Visible = True
        Else
            mnu664TypeLoad.Visible = False
            mnu402TypeLoad.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Each report handler creates a new form instance and shows it modally, so report windows
    ''' never stay open alongside one another.
    ''' </summary>
    Private Sub mnuF665_Click(sender As Object, e As EventArgs) Handles mnuF665.Click
        Dim frm As New Frm665_2018
        frm.ShowDialog()
    End Sub

    Private Sub mnu664Report_Click(sender As Object, e As EventArgs) Handles mnu664Report.Click
        Dim frm As New Frm664
        frm.ShowDialog()
    End Sub

    Private Sub mnu664ExportKLIKO_Click(sender As Object, e As EventArgs) Handles mnu664ExportKLIKO.Click
        Dim frm As New Frm664_KLIKO
        frm.ShowDialog()
    End Sub

    Private Sub mnu664ExportPTKPCD_Click(sender As Object, e As EventArgs) Handles mnu664ExportPTKPCD.Click
        Dim frm As New Frm664_PTK_PCD
        frm.ShowDialog()
    End Sub

    Private Sub mnu664Details_Click(sender As Object, e As EventArgs) Handles mnu664Details.Click
        Dim frm As New Frm664DetailsCalc
        frm.ShowDialog()
    End Sub

    Private Sub mnu664Compare_Click(sender As Object, e As EventArgs) Handles mnu664Compare.Click
        Dim frm As New Frm664CalcAmountPrevMonth
        frm.ShowDialog()
    End Sub

    Private Sub mnu664TypeLoad_Click(sender As Object, e As EventArgs) Handles mnu664TypeLoad.Click
        Dim frm As New FrmTunerF664
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The 402 items mirror the 664 group: report, export forms, details and a load-type tuner
    ''' whose visibility was set in DropDownOpening.
    ''' </summary>
    Private Sub mnu402_Click(sender As Object, e As EventArgs) Handles mnu402.Click
        Dim frm As New Frm402
        frm.ShowDialog()
    End Sub

    Private Sub mnu402ExportKLIKO_Click(sender As Object, e As EventArgs) Handles mnu402ExportKLIKO.Click
        Dim frm As New Frm402_KLIKO
        frm.ShowDialog()
    End Sub

    Private Sub mnu402ExportPTKPCD_Click(sender As Object, e As EventArgs) Handles mnu402ExportPTKPCD.Click
        Dim frm As New Frm402_PTK_PCD
        frm.ShowDialog()
    End Sub

    Private Sub mnu402ExportExcel_Click(sender As Object, e As EventArgs) Handles mnu402ExportExcel.Click
        Dim frm As New Frm402ToExcel
        frm.ShowDialog()
    End Sub

    Private Sub mnu402Details_Click(sender As Object, e As EventArgs) Handles mnu402Details.Click
        Dim frm As New Frm402DetailsCalc
        frm.ShowDialog()
    End Sub

    Private Sub mnu402TypeLoad_Click(sender As Object, e As EventArgs) Handles mnu402TypeLoad.Click
        Dim frm As New FrmTunerF402
        frm.ShowDialog()
    End Sub

    Private Sub mnuDatabaseVO_Click(sender As Object, e As EventArgs) Handles mnuDatabaseVO.Click
        Dim frm As New FrmDBValOper
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' The list reports for residents, partners and UK each open their own form modally in the same
    ''' way.
    ''' </summary>
    Private Sub mnuListResidents_Click(sender As Object, e As EventArgs) Handles mnuListResidents.Click
        Dim frm As New FrmOTCHET_RESIDENTS
        frm.ShowDialog()
    End Sub

    Private Sub mnuListPartners_Click(sender As Object, e As EventArgs) Handles mnuListPartners.Click
        Dim frm As New FrmOTCHET_IN_PARTNER
        frm.ShowDialog()
    End Sub

    Private Sub mnuListUK_Click(sender As Object, e As EventArgs) Handles mnuListUK.Click
        Dim frm As New FrmOTCHET_PS
        frm.ShowDialog()
    End Sub
#End Region

End Class
