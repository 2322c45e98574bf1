' Group 2 of notes/jobs.md: Файл → Настройка, through the main window's own menu handlers and the dialogs they open.
Imports System.IO

''' <summary>
''' Tests in one xUnit collection run one after another and share the DatabaseFixture. Here that
''' matters because every test reads and writes the same globals and the same settings file, which
''' parallel tests would overwrite.
''' </summary>
<Collection("Database")>
Public Class Jobs02_SettingsTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ''' <summary>
    ''' Reads a key of the gAppName section of gBCCASSETFileName. Asserts use it to check what was
    ''' stored, next to the global that holds the value in memory.
    ''' </summary>
    Private Shared Function Ini(key As String) As String
        Return GetPrivateIni(gAppName, key, gBCCASSETFileName)
    End Function

    ' 2.1 A folder that does not exist is refused and nothing is stored.
    <Fact>
    Public Sub WorkingDirectories_MissingFolderIsRefused()
        ' Kept so the last assert can show that the refused folder never replaced gPathTemp.
        Dim before = gPathTemp
        Dim main = MainWindow()
        Using answers = New ModalAnswers().Answer(Of FrmTunerDir)(
            Sub(f)
                ' The GUID makes the folder name new on every run, so the folder cannot exist.
                f.tbPathTemp.Text = "/nonexistent/" & Guid.NewGuid().ToString("N")
                f.btnSavePathDir.PerformClick()
            End Sub)
            Try
                ' Called with no arguments, Run passes Nothing and EventArgs.Empty to the
                ' two-parameter handler. The dialog's modal loop lets the ModalAnswers timer hand
                ' the form to the step.
                Run(main, "mnuSettingsDir_Click")
            Finally
                CloseMainWindow()
            End Try
            ' The refusal is seen only as the text of the message box that ModalAnswers closed.
            Assert.Contains(answers.Texts, Function(t) t.Contains("Указанный каталог не найден"))
        End Using
        ' Checked after the Using block, so Dispose has already rethrown any exception from the
        ' step.
        Assert.Equal(before, gPathTemp)
    End Sub

    ' 2.2 Двухсторонняя печать: on and off, with the menu's check marks.
    <Fact>
    Public Sub DuplexPrinting_OnAndOff()
        Dim main = MainWindow()
        Try
            Run(main, "MnuPrintDuplexOn_Click")
            Assert.True(blnPrintDuplex)
            ' Each handler checks its own menu item. Off is checked on the Off item, not by
            ' looking for the On item's mark.
            Assert.True(main.MnuPrintDuplexOn.Checked)
            Run(main, "MnuPrintDuplexOff_Click")
            Assert.False(blnPrintDuplex)
            Assert.True(main.MnuPrintDuplexOff.Checked)
        Finally
            CloseMainWindow()
        End Try
    End Sub

    ' 2.2, 2.5, 2.6, 2.9, 2.11 The menu's choices are saved on exit and read back at the next start.
    <Fact>
    Public Sub MenuChoices_SurviveARestart()
        ' Six choices are set through their handlers; SaveAndExit then writes them once the window
        ' is gone.
        Dim main = MainWindow()
        Try
            Run(main, "MnuPrintDuplexOn_Click")
            Run(main, "MnuPrintSignPSYes_Click")
            Run(main, "MnuPrintSignSPR_VO_No_Click")
            Run(main, "MnuPrintGr31VBK_N_DOPSOGL_Click")
            Run(main, "mnuFontBold_Click")
            Run(main, "mnuInf3h_Click")
        Finally
            CloseMainWindow()
        End Try
        SaveAndExit()
        ' Each global is reset to the opposite of the choice just saved. The asserts below can
        ' then pass only if ReadBCCASSET brings the values back from the file.
        blnPrintDuplex = False : blnPrint_Podpis_PS = False : blnPrint_Podpis_SPR_VO = True
        blnPrint_GR31VBK_N_DOPSOGL = False : LabelsBold = False : VK_INF_IntervalCheckUpdate = "0"
        Try
            ' Ruling out 16 here matches the start test's check on the same call.
            Assert.NotEqual(16, ReadBCCASSET())
            Assert.True(blnPrintDuplex)
            Assert.True(blnPrint_Podpis_PS)
            Assert.False(blnPrint_Podpis_SPR_VO)
            Assert.True(blnPrint_GR31VBK_N_DOPSOGL)
            Assert.True(LabelsBold)
            ' mnuInf3h_Click stored "3". The value read back from the file must be that same code.
            Assert.Equal("3", VK_INF_IntervalCheckUpdate)
        Finally
            ' Bold labels would leak into later tests' forms, so the flag is reset even when an
            ' assert fails.
            LabelsBold = False
        End Try
    End Sub

    ' 2.3 Подписи в ВБК: «Подтверждать» sets both flags and opens the signatory dialog, whose choice is kept.
    <Fact>
    Public Sub VbkSignatures_ConfirmKeepsTheSignatory()
        Dim main = MainWindow()
        Using answers = New ModalAnswers().Answer(Of FrmPodpisVBK)(
            Sub(f)
                f.tbDOL.Text = "Начальник отдела"
                f.tbFIO.Text = "Петров П.П."
                f.btnSave.PerformClick()
            End Sub)
            Try
                ' Confirm sets both flags and opens FrmPodpisVBK modally; the step fills and saves
                ' it before the handler returns.
                Run(main, "MnuPrintSignVBKConfirm_Click")
                Assert.True(blnConfirm_Podpis_VBK)
                Assert.True(blnPrint_Podpis_VBK)
                ' The menu read back from the flags shows «Подтверждать», not «Печатать».
                Run(main, "TunerMenuItems")
                Assert.True(main.MnuPrintSignVBKConfirm.Checked)
                Assert.False(main.MnuPrintSignVBKYes.Checked)
                ' «Не печатать» clears both flags, confirm included.
                Run(main, "MnuPrintSignVBKNo_Click")
                Assert.False(blnPrint_Podpis_VBK)
                Assert.False(blnConfirm_Podpis_VBK)
            Finally
                CloseMainWindow()
            End Try
        End Using
        ' The signatory's name is checked in the file and the position in the global, after the
        ' Using block has rethrown any step failure.
        Assert.Equal("Петров П.П.", Ini("FIOVBK"))
        Assert.Equal("Начальник отдела", sDOLVBK)
    End Sub

    ' 2.4 Колонтитул ВБК: the chosen parts show in the sample and are saved.
    <Fact>
    Public Sub VbkFooter_ChosenPartsAreShownAndSaved()
        Dim main = MainWindow()
        Dim sample As String = Nothing
        Using answers = New ModalAnswers().Answer(Of FrmKolontitul)(
            Sub(f)
                f.chkN_Page.Checked = True
                f.chkN_PS.Checked = False
                f.chkText.Checked = True
                f.tbText.Text = "Экземпляр банка"
                ' Read after the checkboxes change and before saving, so it is the live preview,
                ' not a stored value.
                sample = f.Label2.Text
                f.btnSave.PerformClick()
            End Sub)
            Try
                Run(main, "MnuPrintKolontitul_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.Contains(answers.Texts, Function(t) t.Contains("Настройки сохранены."))
        End Using
        ' With page numbering on, the preview shows a sample page count. Unchecking N_PS removes
        ' the UK part.
        Assert.Contains("Страница 2 из 5", sample)
        Assert.DoesNotContain("ВБК по УК", sample)
        ' Checkbox states are stored as "1" and "0".
        Assert.Equal("1", Ini("VBKPrintNPage"))
        Assert.Equal("0", Ini("VBKPrintNPS"))
        Assert.Equal("Экземпляр банка", Ini("VBKPrintText"))
    End Sub

    ' 2.4 A checked free text left blank is refused before anything is written.
    <Fact>
    Public Sub VbkFooter_BlankFreeTextIsRefused()
        ' The stored free text is emptied first, so the result depends only on what the dialog
        ' holds.
        sPrint_Text = ""
        Dim main = MainWindow()
        Using answers = New ModalAnswers().Answer(Of FrmKolontitul)(
            Sub(f)
                f.chkText.Checked = True
                ' Two spaces, not an empty string: the refusal must also treat whitespace-only
                ' text as blank.
                f.tbText.Text = "  "
                f.btnSave.PerformClick()
            End Sub)
            Try
                Run(main, "MnuPrintKolontitul_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.Contains(answers.Texts, Function(t) t.Contains("Укажите произвольный текст."))
            ' No «Настройки сохранены.» shows that the check stopped the save.
            Assert.DoesNotContain(answers.Texts, Function(t) t.Contains("Настройки сохранены."))
        End Using
    End Sub

    ' 2.5 Графа 3.1 ВБК / графа 1 раздела 3 ПС: contract or addendum number, each pair one flag.
    <Fact>
    Public Sub ContractOrAddendumNumber_IsChosen()
        Dim main = MainWindow()
        Try
            Run(main, "MnuPrintGr31VBK_N_DOPSOGL_Click")
            ' Each column pair shares one flag. Choosing the contract number for the passport
            ' leaves blnPrint_GR31PS_N_DOPSOGL False, whatever it was before.
            Run(main, "MnuPrintGr31PS_N_KONTR_Click")
            Assert.True(blnPrint_GR31VBK_N_DOPSOGL)
            Assert.False(blnPrint_GR31PS_N_DOPSOGL)
            ' TunerMenuItems rebuilds the check marks from the flags, so the asserts show the
            ' flags alone drive the menu.
            Run(main, "TunerMenuItems")
            Assert.True(main.MnuPrintGr31VBK_N_DOPSOGL.Checked)
            Assert.False(main.MnuPrintGr31VBK_N_KONTR.Checked)
            Assert.True(main.MnuPrintGr31PS_N_KONTR.Checked)
        Finally
            CloseMainWindow()
        End Try
    End Sub

    ' 2.6 Подписи в СПД, СВО и ПС.
    <Fact>
    Public Sub CertificateAndPassportSignatures_AreSwitched()
        Dim main = MainWindow()
        Try
            Run(main, "MnuPrintSignSPR_PD_Yes_Click")
            Run(main, "MnuPrintSignSPR_VO_No_Click")
            Run(main, "MnuPrintSignPSYes_Click")
            Assert.True(blnPrint_Podpis_SPR_PD)
            Assert.False(blnPrint_Podpis_SPR_VO)
            Assert.True(blnPrint_Podpis_PS)
            Run(main, "TunerMenuItems")
            Assert.True(main.MnuPrintSignSPR_PD_Yes.Checked)
            Assert.True(main.MnuPrintSignSPR_VO_No.Checked)
            Assert.True(main.MnuPrintSignPSYes.Checked)
        Finally
            CloseMainWindow()
        End Try
    End Sub

    ' 2.7 Дата принятия уполномоченным банком в СПД: saved under the SPD key only; the box reads as the menu item.
    <Fact>
    Public Sub AcceptanceDate_SavedForTheChosenCertificate()
        ' The SVO key is set to "0" beforehand, so the last assert shows the SPD save left it
        ' alone.
        SetPrivateIni(gAppName, "SVO_Fill_D_ACCEPT", "0", gBCCASSETFileName)
        Dim main = MainWindow()
        Dim caption As String = Nothing
        Using answers = New ModalAnswers().Answer(Of FrmPrintSPR)(
            Sub(f)
                ' Read before the box is checked; the caption is expected to match the menu item's
                ' wording.
                caption = f.chkSPD_D_ACCEPT.Text
                f.chkSPD_D_ACCEPT.Checked = True
                f.btnSave.PerformClick()
            End Sub)
            Try
                Run(main, "MnuPrintSPD_D_ACCEPT_Click")
            Finally
                CloseMainWindow()
            End Try
        End Using
        Assert.Equal("Печать даты принятия уполномоченным банком", caption)
        Assert.True(gSPD_Fill_D_ACCEPT)
        Assert.Equal("1", Ini("SPD_Fill_D_ACCEPT"))
        Assert.Equal("0", Ini("SVO_Fill_D_ACCEPT"))
    End Sub

    ' 2.9 Шрифт наименований полей «Жирный»: the programme's forms then show their field labels in bold.
    <Fact>
    Public Sub FieldLabelFont_BoldReachesTheForms()
        Dim main = MainWindow()
        Try
            Run(main, "mnuFontBold_Click")
            Assert.True(LabelsBold)
            ' A new form is built after each switch, since the label font is checked on a form
            ' made after the setting changed.
            Using f As New FrmEDIT_UPOLNOM_B(Action.Insert)
                Dim labels = FieldLabels(f)
                Assert.NotEmpty(labels)
                ' The label's name is the failure message, so a failure names the label that
                ' stayed regular.
                Assert.All(labels, Sub(l) Assert.True(l.Font.Bold, l.Name))
            End Using
            Run(main, "mnuFontNormal_Click")
            Using f As New FrmEDIT_UPOLNOM_B(Action.Insert)
                Assert.DoesNotContain(FieldLabels(f), Function(l) l.Font.Bold)
            End Using
        Finally
            LabelsBold = False
            CloseMainWindow()
        End Try
    End Sub

    ' Field captions: the silver labels the setting applies to.
    Private Shared Function FieldLabels(f As Form) As List(Of Label)
        ' Colors are compared by ARGB because Color equality also compares the name. A label set
        ' to the named Silver would otherwise not equal one set to the same ARGB value.
        Return AllControls(f).OfType(Of Label)().Where(Function(l) l.BackColor.ToArgb() = Color.Silver.ToArgb()).ToList()
    End Function

    ''' <summary>
    ''' Walks the tree depth-first, each control before its children, so labels inside panels and
    ''' tabs are found too.
    ''' </summary>
    Private Shared Iterator Function AllControls(parent As Control) As IEnumerable(Of Control)
        For Each c As Control In parent.Controls
            Yield c
            For Each inner In AllControls(c)
                Yield inner
            Next
        Next
    End Function

    ' 2.10 Расширение файла с УКЭП: XML is refused; another extension is saved and used.
    <Fact>
    Public Sub SignedFileExtension_RefusesXmlAndSavesOthers()
        Dim main = MainWindow()
        Using answers = New ModalAnswers().Answer(Of FrmTunerExt4512U)(
            Sub(f)
                ' Both attempts run in one opening of the dialog. The refusal leaves it open, so
                ' the second save reaches the same form.
                f.msktbExt.Text = "xml"
                f.BtnSave.PerformClick()
                f.msktbExt.Text = "sgn"
                f.BtnSave.PerformClick()
            End Sub)
            Try
                Run(main, "mnuSettings4512U_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.Contains(answers.Texts, Function(t) t.Contains("Некорректное расширение для файлов с УКЭП."))
        End Using
        ' The accepted extension must reach both the global and the file.
        Assert.Equal("sgn", gExpUKEP)
        Assert.Equal("sgn", Ini("4512U_ExtUKEP"))
    End Sub

    ' 2.11 Интервал обновления информера: both menus follow, the timer takes the interval.
    <Fact>
    Public Sub InformerInterval_SetsTimerAndBothMenus()
        Dim main = MainWindow()
        Try
            ' An hour and a half is 90 × 60 × 1000 = 5,400,000 ms; the interval setting stores it
            ' as code "2".
            Run(main, "mnuInf_1h30m_Click")
            Assert.Equal(5400000, main.TimerVK_INFORMER.Interval)
            Assert.Equal("2", VK_INF_IntervalCheckUpdate)
            Assert.True(main.mnuVK_INF_1h30m.Checked)
            Assert.True(main.mnuInf_1h30m.Checked)
            ' The handler of the other menu must move both menus' marks and reset the timer: 30 ×
            ' 60 × 1000 = 1,800,000 ms.
            Run(main, "mnuVK_INF_30m_Click")
            Assert.Equal(1800000, main.TimerVK_INFORMER.Interval)
            Assert.True(main.mnuInf_30m.Checked)
            Assert.False(main.mnuInf_1h30m.Checked)
        Finally
            CloseMainWindow()
        End Try
    End Sub

    ' 2.1 A folder saved in «Рабочие каталоги» is read back at the next start (the database keeps it per bank); the
    ' saving of a blank folder clears it again.
    <Fact>
    Public Sub WorkingDirectories_SavedFolderIsReadAtTheNextStart()
        ' A real folder under the temp path, because the dialog refuses folders that do not exist.
        Dim folder = IO.Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "letters_" & Guid.NewGuid().ToString("N"))).FullName
        ' Each call opens «Рабочие каталоги» through the menu on a fresh main window, then closes
        ' it.
        Dim save = Sub(text As String)
                       Dim main = MainWindow()
                       Using answers = New ModalAnswers().Answer(Of FrmTunerDir)(
                           Sub(f)
                               f.tbPathLetters.Text = text
                               f.btnSavePathDir.PerformClick()
                           End Sub)
                           Try
                               Run(main, "mnuSettingsDir_Click")
                           Finally
                               CloseMainWindow()
                           End Try
                       End Using
                   End Sub
        Try
            save(folder)
            ' Emptied so that only the next start can fill it; MainWindow runs ReadBCCASSET.
            gPathLetters = ""
            MainWindow()
            CloseMainWindow()
            Assert.Equal(folder, gPathLetters)
        Finally
            ' Saving a blank clears the stored folder before the folder itself is deleted.
            save("")
            IO.Directory.Delete(folder)
        End Try
        ' A further start must now read the blank value back.
        MainWindow()
        CloseMainWindow()
        Assert.Equal("", gPathLetters)
    End Sub

    ' 2.8 Штамп электронного документа: a stamp of two lines added from the list of stamps shows both lines, in order,
    ' when it is opened again.
    <Fact>
    Public Sub EDocumentStamp_KeepsItsLinesWhenOpenedAgain()
        ' The name is unique per run, so the row lookup below can find only this test's stamp.
        Dim name = "Штамп " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim lines = {"Документ подписан", "электронной подписью"}
        Dim opened = 0, added = 0
        Dim reopened As String() = Nothing
        Dim main = MainWindow()
        Try
            ' Three nested dialogs are answered. FrmPrintImage opens FrmPrintES through bAdd and
            ' bEdit, and each bAdd inside FrmPrintES opens FrmPrintESAddStr.
            Using answers = New ModalAnswers()
                answers.Answer(Of FrmPrintImage)(
                    Sub(f)
                        f.TabList.SelectedTab = f.TabESList
                        f.bAdd.PerformClick()
                        ' Single fails on zero or several rows with that name, which proves the
                        ' stamp was added exactly once.
                        f.gridStampList.CurrentCell = f.gridStampList.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("ES_NAME").Value) = name).Cells("ES_NAME")
                        f.bEdit.PerformClick()
                    End Sub)
                answers.Answer(Of FrmPrintES)(
                    Sub(f)
                        ' The counter tells the first opening (create and save) from the second
                        ' (reopened by bEdit, only read).
                        opened += 1
                        If opened = 1 Then
                            f.tbES_NAME.Text = name
                            f.bAdd.PerformClick()
                            f.bAdd.PerformClick()
                            f.btnSave.PerformClick()
                        Else
                            reopened = f.gridStamp.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("STR_TEXT").Value)).ToArray()
                        End If
                    End Sub)
                answers.Answer(Of FrmPrintESAddStr)(
                    Sub(f)
                        ' The two bAdd clicks take lines(0) and then lines(1), in that order.
                        f.tbText.Text = lines(added)
                        added += 1
                        f.btnAdd.PerformClick()
                    End Sub)
                Run(main, "MnuPrintLOGO_Click")
            End Using
        Finally
            CloseMainWindow()
        End Try
        ' Compared as arrays, so the order of the lines counts, not just their presence.
        Assert.Equal(lines, reopened)
    End Sub

End Class
