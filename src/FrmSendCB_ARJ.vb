Imports System.Xml.Linq
Imports System.ComponentModel
Imports System.IO

Public Class FrmSendCB_ARJ

    ''' <summary>
    ''' Таблица, содержащая архивные файлы, снабжённые КА и зашифрованные
    ''' </summary>
    ''' <remarks></remarks>
    Private DT_Arch As DataTable

    ''' <summary>
    ''' Список с файлами, содержащихся в каталоге tbFilePathWithArc.Text
    ''' </summary>
    ''' <remarks></remarks>
    Private filesArch As List(Of FileInfo)

    ''' <summary>
    ''' Конструктор формы
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        ' Этот являющийся обязательным вызов является обязательным для конструктора форм Windows.
        InitializeComponent()

        ' Добавьте все инициализирующие действия после вызова метода InitializeComponent().

        ' Таблица, содержащая архивные файлы, снабжённые КА и зашифрованные
        DT_Arch = New DataTable()
        ' Column names must match the DataPropertyName values of the grid columns.
        DT_Arch.Columns.Add("DateArch", GetType(Date))
        DT_Arch.Columns.Add("FileName")
        DT_Arch.Columns.Add("FileCreationTime", GetType(Date))
        DT_Arch.Columns.Add("FileLastWriteTime", GetType(Date))

        gridArch.UpdateDataSource(DT_Arch)

        ' This is the same dd.MM.yyyy layout that CreateXMLFile slices by position.
        tbReportDate.Text = Format(gBaseDate, "dd.MM.yyyy")

    End Sub

    ''' <summary>
    ''' Выбор каталога для формирования транспортного архивного файла
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnFbCreateArc_Click(sender As System.Object, e As System.EventArgs) Handles btnFbCreateArc.Click

        ' Каталог для формирования транспортного архивного файла
        FBD.SelectedPath = tbFilePath.Text
        FBD.Description = "Укажите путь к каталогу для формирования транспортного архивного файла."
        If FBD.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Trailing backslashes and spaces are trimmed so that later "\" concatenation yields a
            ' single separator.
            tbFilePath.Text = FBD.SelectedPath.TrimEnd("\"c, " "c)
        End If

    End Sub

    ''' <summary>
    ''' Выбор каталога, содержащего архивные файлы, снабжённые кодом аутентификации (КА) для их сохранения в архиве
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnFbArc_Click(sender As System.Object, e As System.EventArgs) Handles btnFbArc.Click

        ' Каталог, содержащий архивные файлы, снабжённые КА и зашифрованные
        FBD.SelectedPath = tbFilePathWithArc.Text
        FBD.Description = "Укажите путь к каталогу с архивными файлами, снабжёнными кодом аутентификации (КА)  и зашифрованными."
        If FBD.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbFilePathWithArc.Text = FBD.SelectedPath.TrimEnd("\"c, " "c)
            FillGridArch()
        End If

    End Sub

    ''' <summary>
    ''' Заполнение грида с архивными файлами 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FillGridArch()

        Dim parcPath As String

        parcPath = tbFilePathWithArc.Text
        If parcPath = "" OrElse Not Directory.Exists(parcPath) Then
            ' Каталог с архивными файлами либо не задан, либо задан неверно
            If parcPath = "" Then
                BCCAS.Message.Warning("Не указан путь к каталогу с архивными файлами.", Me.Text)
                tbFilePathWithArc.Focus()
            Else
                BCCAS.Message.Warning("Указан не существующий путь к каталогу с архивными файлами.", Me.Text)
                tbFilePathWithArc.Focus()
            End If

            btnCreateArch.Enabled = False
            gridArch.UpdateDataSource(New DataTable())

        Else
            ' Old rows are cleared only when the folder is valid. On error the grid gets an empty
            ' table instead.
            DT_Arch.Clear()
            btnCreateArch.Enabled = True

            Dim dirInfo As DirectoryInfo
            Dim files As FileInfo()

            dirInfo = New DirectoryInfo(parcPath)
            files = dirInfo.GetFiles("*.*", SearchOption.TopDirectoryOnly)

            ' Список с файлами, содержащихся в каталоге parcPath
            Dim arcList As List(Of FileInfo) = files.Where(Function(f)
                                                               Select Case If(f.Name.Length >= 3, f.Name.Substring(0, 3), "")
                                                                   Case "ZVB", "ZKR"
                                                                       ' ZVB names carry the bank code one position later
                                                                       ' than ZKR names: eight characters from index 4 for
                                                                       ' ZVB, from index 3 for ZKR. The code is compared
                                                                       ' with REGNB characters 0-3 followed by 5-8, so
                                                                       ' REGNB character 4 is skipped. Any file name
                                                                       ' shorter than these offsets does not match.
                                                                       Return If(f.Name.Substring(0, 3) = "ZVB", If(f.Name.Length >= 12, f.Name.Substring(4, 8), ""), If(f.Name.Length >= 11, f.Name.Substring(3, 8), "")) = BCCAS.Current.Bank.REGNB.Substring(0, 4) & BCCAS.Current.Bank.REGNB.Substring(5, 4)
                                                                   Case Else
                                                                       Return False
                                                               End Select
                                                           End Function
                                                         ).ToList()


            Dim FileName As String = ""
            Dim dt As Date = Date.MinValue

            For Each fi As FileInfo In arcList

                FileName = fi.Name

                If FileName.Substring(0, 3) = "ZVB" Then
                    ' The date is the six characters right after the bank code, yyMMdd, always
                    ' taken as 20yy. Example: "240315" at index 13 gives 15.03.2024.
                    dt = New Date(CInt("20" & FileName.Substring(13, 2)), CInt(FileName.Substring(15, 2)), CInt(FileName.Substring(17, 2)))
                Else
                    dt = New Date(CInt("20" & FileName.Substring(12, 2)), CInt(FileName.Substring(14, 2)), CInt(FileName.Substring(16, 2)))
                End If

                ' The date is parsed before the extension is checked, so a ZVB/ZKR file with
                ' another extension must still hold a valid date in its name.
                If fi.Extension.ToUpper = ".ARJ" Then
                    DT_Arch.Rows.Add(dt, FileName, fi.CreationTime, fi.LastWriteTime)
                End If

            Next

            Dim dv As New DataView(DT_Arch)
            dv.Sort = "DateArch DESC"

            ' The grid shows a sorted copy, newest first, not DT_Arch itself.
            gridArch.UpdateDataSource(dv.ToTable)

            ' This list keeps every matching file, not only .ARJ ones, because the packing step
            ' adds all files that share a chosen archive's base name.
            filesArch = arcList

        End If

    End Sub

    ''' <summary>
    ''' Создание XML-файла
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CreateXMLFile() As String

        ' Рег. № Банка
        Dim RegNum As String = BCCAS.Current.Bank.REGNB
        ' The header number drops leading zeros and adds "/n" only when characters 5-8 are not
        ' "0000". Example: "0123" and "0004" give "123/4", while "0123" and "0000" give "123".
        RegNum = CInt(RegNum.Substring(0, 4)).ToString & If(RegNum.Substring(5, 4) <> "0000", "/" & CInt(RegNum.Substring(5, 4)).ToString, "")

        ' Отчётная дата
        Dim ReportDate As String = tbReportDate.Text.Trim
        If ReportDate.Length = 0 Then
            ReportDate = gBaseDate.ToString("yyyy-MM-dd")
        Else
            ' This expects dd.MM.yyyy, as enforced by the Validating handler, and turns it into
            ' the ISO form. Example: "05.03.2024" gives "2024-03-05".
            ReportDate = ReportDate.Substring(6, 4) & "-" & ReportDate.Substring(3, 2) & "-" & ReportDate.Substring(0, 2)
        End If

        ' Формирование заголовков xml-файла
        Dim xmlHeader = <Заголовок>
                            <Сведения
                                Код="VBKClose">
                                <Отправитель
                                    РегНомер=<%= RegNum %>
                                    Наименование=<%= BCCAS.Current.Bank.ShortName %>/>
                                <Данные
                                    ОтчетнаяДата=<%= ReportDate %>>
                                </Данные>
                            </Сведения>
                        </Заголовок>

        ' Добавление в список имён выбранных файлов
        For Each row As DataGridViewRow In gridArch.ChosenRows()
            xmlHeader.Element("Сведения").Element("Данные").Add(
                            <Файл
                                Имя=<%= row.Cells("FileName").FormattedValue %>/>
                        )
        Next

        ' Формируем объект XDocument
        Dim xmlDoc As XDocument =
                New XDocument(New XDeclaration("1.0", "windows-1251", Nothing), xmlHeader)

        ' Сохраняем xml-файл
        Try
            ' The header is written into the source folder under a fixed name, replacing any
            ' earlier one there.
            xmlDoc.Save(tbFilePathWithArc.Text & "\заголовок.xml")
        Catch ex As Exception
            BCCAS.Message.Error("Ошибка при формировании xml-файла.", ex, "")
            ' An empty result tells the caller that no header exists, and the caller then packs
            ' the files without it.
            Return ""
        End Try

        Return tbFilePathWithArc.Text & "\заголовок.xml"

    End Function

    ''' <summary>
    ''' Создание архивного файла
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCreateArch_Click(sender As System.Object, e As System.EventArgs) Handles btnCreateArch.Click

        If tbFilePath.Text.Length = 0 Then
            BCCAS.Message.Information("Не указан каталог для формирования архивного файла.", Me.Text)
            Exit Sub
        End If

        If gridArch.ChosenRowCount = 0 Then
            BCCAS.Message.Information("Не выбраны архивные файлы для формирования транспортного файла.", Me.Text)
            Exit Sub
        End If

        Try
            Cursor.Current = Cursors.WaitCursor
            btnCreateArch.Enabled = False

            ' Создаём xml-файл, содержщий заголовок
            Dim xmlHeader As String = CreateXMLFile()

            ' Имя архива
            Dim arcName As String = tbFilePath.Text.TrimEnd("\"c, " "c) & "\TRANSFER"

            ' Удаляем файл
            For Each fn As String In Directory.GetFiles(Path.GetDirectoryName(arcName)).Where(Function(fn1) Path.GetFileName(fn1).StartsWith(Path.GetFileNameWithoutExtension(arcName) & ".", StringComparison.OrdinalIgnoreCase))
                ' Every TRANSFER.* file in the target folder is deleted first, volumes with other
                ' extensions included. The first failure ends the run, and Finally still restores
                ' the cursor and the button.
                Try
                    File.Delete(fn)
                Catch ex As Exception
                    If Path.GetExtension(fn).ToLower = ".arj" Then
                        BCCAS.Message.Error("Ошибка при удалении ранее сформированного архивного файла" & ControlChars.NewLine & arcName & ".", "Архивный файл не сформирован.", ex, "Создание архивного файла")
                    Else
                        BCCAS.Message.Error("Ошибка при удалении ранее сформированного архивного файла" & ControlChars.NewLine & arcName & "" & ControlChars.NewLine & "том" & ControlChars.NewLine & Path.GetFileName(fn) & ".", "Архивный файл не сформирован.", ex, "Создание архивного файла")
                    End If
                    Exit Sub
                End Try
            Next

            ' Добавляем в архив выбранные файлы
            Dim arcFiles As List(Of FileInfo)
            Dim arcFN As String
            For Each Row As DataGridViewRow In gridArch.ChosenRows
                arcFN = Path.GetFileNameWithoutExtension(CStr(Row.Cells("FileName").FormattedValue))
                ' Every file from the last listing with the same name without extension is packed,
                ' for example a companion file next to the .ARJ.
                arcFiles = filesArch.Where(Function(f) Path.GetFileNameWithoutExtension(f.Name) = arcFN).ToList()
                For Each fi As FileInfo In arcFiles
                    If Not VK.AddFileToArjArchive(arcName, fi.FullName, 0L) Then Exit Sub
                Next
            Next

            ' Если файл сформирован успешно, то добавляем в архив xml-файл-заголовок
            If xmlHeader.Length > 0 Then
                ' The header is added after all data files.
                If Not VK.AddFileToArjArchive(arcName, xmlHeader, 0L) Then Exit Sub
            End If

            BCCAS.Message.Information("Транспортный файл TRANSFER.ARJ успешно сформирован и записан в каталог " & ControlChars.NewLine & tbFilePath.Text.TrimEnd("\"c, " "c) & " .", "Внимание!" & ControlChars.NewLine & "Перед отправкой в территориальное учреждение Банка России файл TRANSFER.ARJ необходимо снабдить кодом аутентификации кредитной организации.", Text)

        Catch ex As Exception
            BCCAS.Message.Error("Произошла ошибка при формировании транспортного файла.", ex, Text)
        Finally
            Cursor.Current = Cursors.Default
            btnCreateArch.Enabled = True
        End Try

    End Sub

    '''<summary>
    '''Дата отчёта
    '''</summary>
    Private Sub tbReportDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbReportDate.TextChanged
        FiltrInputDate(tbReportDate)
    End Sub

    '''<summary>
    '''Дата отчёта
    '''</summary>
    Private Sub tbReportDate_Validating(ByVal sender As System.Object, ByVal e As CancelEventArgs) Handles tbReportDate.Validating
        ' Cancelling keeps focus here until the text is a valid date.
        If Not FormatInputDateWithValidating(sender) Then e.Cancel = True
    End Sub

    '''<summary>
    '''Дата отчёта
    '''</summary>
    Private Sub btnCalReportDate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCalReportDate.Click
        Dim _FrmMonth As FrmMonth

        _FrmMonth = New FrmMonth(tbReportDate.Text, False)
        _FrmMonth.ShowDialog()
        ' An empty result from the calendar keeps the current date.
        tbReportDate.Text = CStr(IIf(_FrmMonth.sDate.Trim.Length > 0, _FrmMonth.sDate.Trim, tbReportDate.Text))

    End Sub

End Class
