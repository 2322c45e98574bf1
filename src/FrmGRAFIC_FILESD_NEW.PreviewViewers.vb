' Builds the form's document preview by working out a file type from a local path, from stored
' bytes, or from the headers of a URL response, then showing the content in an image box, a web
' browser or a rich text box. The Preview* entry points read tbPATH and cmbEXTENSION, and the _EXT
' variants let the type chosen in cmbEXTENSION override the detected one while a warning link
' offers the detected type. PreviewFile routes the content by upper-case extension and by whether
' bytes were supplied, and each viewer replaces the pages of tabsPreview with its own page;
' NoPreview shows a message page instead. The warning link's text and Tag carry a proposed
' extension back into cmbEXTENSION, which re-runs the preview. Panning of large images relies on
' MapLocation and MouseDownPoint, which are shared by the mouse handlers and the Paint handler.
Imports System.IO
Imports System.Web

Partial Public Class FrmGRAFIC_FILESD_NEW
    Inherits System.Windows.Forms.Form


#Region " ВТОРИЧНЫЙ ПРОСМОТР ИЗОБРАЖЕНИЙ "
    ' ПОСЛЕ Вызова этой функции Tag картинки содержит в себе расширение файла изображения в верхнем регистре
    Private Sub Preview1_1()
        ' Any warning left by an earlier preview is hidden first, so only a warning raised by this
        ' run stays visible.
        HideWarning()
        Dim pathText As String = tbPATH.Text.Trim()

        If pathText = "" Then
            NoPreview("Укажите путь к файлу документа")
            Exit Sub
        End If

        If IO.File.Exists(pathText) = False Then
            NoPreview("Предварительный просмотр документа недоступен" & vbNewLine & "(файл документа по указанному пути не найден)")
            Exit Sub
        End If

        ' The type comes only from the file's own extension, without the dot and upper-cased, so
        ' "scan.tif" gives "TIF" and a file with no extension gives "".
        Dim extension As String = Path.GetExtension(pathText).TrimStart("."c).ToUpper()
        cmbEXTENSION.Text = extension
        ' With no extension to go on, the combo is enabled so the user can pick a type;
        ' PreviewFile then reports that "" has no preview.
        If extension = "" Then cmbEXTENSION.Enabled = True

        PreviewFile(pathText, extension)
    End Sub
    Private Sub Preview1_1_EXT()
        HideWarning()
        Dim pathText As String = tbPATH.Text.Trim()

        If pathText = "" Then
            NoPreview("Укажите путь к файлу документа")
            Exit Sub
        End If

        If IO.File.Exists(pathText) = False Then
            NoPreview("Предварительный просмотр документа недоступен" & vbNewLine & "(файл документа по указанному пути не найден)")
            Exit Sub
        End If

        ' Unlike Preview1_1, the combo's value is not overwritten here: what the user picked is
        ' read first and is given priority over the file's real extension.
        Dim userExtension As String = cmbEXTENSION.Text
        Dim fileExtension As String = Path.GetExtension(pathText).TrimStart("."c).ToUpper()

        ' A warning appears only when the file has its own extension. For example, "scan.tif" with
        ' "PDF" in the combo offers "TIF" in the link, yet the file is still previewed as PDF.
        If fileExtension <> "" Then
            If userExtension = "" Then
                SetWarning(String.Format("Указать тип {0}?", fileExtension), fileExtension)
            ElseIf userExtension <> fileExtension Then
                SetWarning(String.Format("Изменить тип на {0}?", fileExtension), fileExtension)
            End If
        End If

        If userExtension <> "" Then fileExtension = userExtension

        PreviewFile(pathText, fileExtension)
    End Sub

    Private Sub Preview2_2()
        HideWarning()
        Dim pathText As String = tbPATH.Text.Trim()

        If pathText = "" Then
            NoPreview("Укажите путь к файлу документа")
            Exit Sub
        End If

        If IO.File.Exists(pathText) = False Then
            NoPreview("Предварительный просмотр документа недоступен" & vbNewLine & "(файл документа по указанному пути не найден)")
            Exit Sub
        End If

        Dim extension As String = Path.GetExtension(pathText).TrimStart("."c).ToUpper()
        cmbEXTENSION.Text = extension
        If extension = "" Then cmbEXTENSION.Enabled = True

        PreviewFile(pathText, extension)
    End Sub
    Private Sub Preview2_2_EXT()
        HideWarning()
        Dim pathText As String = tbPATH.Text.Trim()

        ' When _PIC is set, the content comes from the database, so the path only supplies a name
        ' and extension and its existence on disk is not checked.
        If _PIC IsNot Nothing Then 'изображение находится в базе даных
            If pathText = "" Then
                NoPreview("Предварительный просмотр документа недоступен", "В базе данных осутствуют сведения о наименовании файла документа.")
                Exit Sub
            End If
        Else 'изображение находится в файле
            If pathText = "" Then
                NoPreview("Укажите путь к файлу документа")
                Exit Sub
            End If

            If IO.File.Exists(pathText) = False Then
                NoPreview("Предварительный просмотр документа недоступен" & vbNewLine & "(файл документа по указанному пути не найден)")
                Exit Sub
            End If
        End If

        Dim userExtension As String = cmbEXTENSION.Text
        Dim fileExtension As String = Path.GetExtension(pathText).TrimStart("."c).ToUpper()

        If fileExtension <> "" Then
            If userExtension = "" Then
                SetWarning(String.Format("Указать тип {0}?", fileExtension), fileExtension)
            ElseIf userExtension <> fileExtension Then
                SetWarning(String.Format("Изменить тип на {0}?", fileExtension), fileExtension)
            End If
        End If

        If userExtension <> "" Then fileExtension = userExtension

        ' _PIC is passed as the data argument, so PreviewFile reads the stored bytes instead of
        ' the path.
        If _PIC IsNot Nothing Then
            PreviewFile(pathText, fileExtension, _PIC)
        Else
            PreviewFile(pathText, fileExtension)
        End If
    End Sub

    Private Sub Preview3_3()
        HideWarning()

        Dim pathText As String = tbPATH.Text.Trim()

        ' Empty text and bare placeholders such as "about:blank" or a scheme with no host are
        ' rejected before any request is made.
        If pathText = "" Or pathText.Equals("about:blank", StringComparison.OrdinalIgnoreCase) Or _
                        pathText.Equals("http://", StringComparison.OrdinalIgnoreCase) Or _
                        pathText.Equals("https://", StringComparison.OrdinalIgnoreCase) Then
            NoPreview("Укажите URL-cсылку на документ")
            Exit Sub
        End If

        Dim uriKindValue As Integer = UriKind.Absolute
        Dim uriCreated As Uri = Nothing
        If Uri.TryCreate(pathText, uriKindValue, uriCreated) = False AndAlso _
            (pathText.StartsWith("http://", StringComparison.OrdinalIgnoreCase) = False And _
            pathText.StartsWith("https://", StringComparison.OrdinalIgnoreCase) = False) Then
            pathText = "http://" & pathText
            tbPATH.Text = pathText
        End If

        Dim fileExtension As String = ""
        Dim response As Net.HttpWebResponse = Nothing
        Try
            ' The request carries the user's default credentials, a fresh cookie container, the
            ' system proxy, a 60-second timeout and the form's UserAgent; any failure here or
            ' later lands in the Catch below.
            Dim request As Net.HttpWebRequest = Net.WebRequest.Create(pathText)
            request.Credentials = Net.CredentialCache.DefaultCredentials
            request.UseDefaultCredentials = True
            request.CookieContainer = New Net.CookieContainer()
            request.Proxy = Net.WebRequest.DefaultWebProxy
            request.Method = "GET"
            request.Timeout = 60000 '60 sec
            request.UserAgent = UserAgent
            response = request.GetResponse()
            Dim contentDisposition As String = response.Headers.[Get]("Content-Disposition")
            Dim contentType As String = response.Headers.[Get]("Content-Type")
            If contentDisposition Is Nothing Then contentDisposition = ""
            If contentType Is Nothing Then contentType = ""

            ' An HTML answer means a page rather than a file, so the page itself is shown in the
            ' browser and the link warns that the URL is not a document.
            If contentType.IndexOf("text/html") >= 0 Then 'web-страница или неверный формат копируемого объекта
                response.Close()

                fileExtension = ""
                cmbEXTENSION.Text = fileExtension
                SetWarning("Ссылка не указывает на документ")
                PreviewWebSite(pathText)
                Exit Sub
            End If

            Dim fileName As Object = ""
            ' The file name is taken from the text between the first two double quotes after
            ' "filename". For example, attachment; filename="report%20v1.pdf" yields "report
            ' v1.pdf" after URL-decoding and "PDF" as the type; an unquoted name leaves fileName
            ' empty.
            If contentDisposition.IndexOf("filename") >= 0 Then
                Dim fileNameFirstPos = contentDisposition.IndexOf("filename")
                Dim fileNameQuotePos1 = contentDisposition.IndexOf("""", fileNameFirstPos + 1)
                Dim fileNameQuotePos2 = contentDisposition.IndexOf("""", fileNameQuotePos1 + 1)

                If fileNameFirstPos < fileNameQuotePos1 And fileNameQuotePos1 < fileNameQuotePos2 Then
                    fileName = contentDisposition.Substring(fileNameQuotePos1 + 1, fileNameQuotePos2 - fileNameQuotePos1 - 1)
                    fileName = HttpUtility.UrlDecode(fileName)
                    ' GetFileName drops any directory part the header carries, so only the bare
                    ' name is later used for a temporary file.
                    fileName = Path.GetFileName(CStr(fileName))
                    fileExtension = Path.GetExtension(fileName).TrimStart("."c).ToUpper()
                End If
            End If

            ' When the header gives no usable name or extension, the Content-Type picks a
            ' placeholder name. The checks run in order and a later match overwrites an earlier
            ' one.
            If fileName = "" Or fileExtension = "" Then
                If contentType.IndexOf("application/pdf") >= 0 Then
                    fileName = "noname.pdf"
                    fileExtension = "PDF"
                End If

                If contentType.IndexOf("image/tif") >= 0 Then
                    fileName = "noname.tif"
                    fileExtension = "TIF"
                End If

                ' "image/tiff" also contains "image/tif", so both branches match and this later
                ' one leaves the type as "TIFF".
                If contentType.IndexOf("image/tiff") >= 0 Then
                    fileName = "noname.tiff"
                    fileExtension = "TIFF"
                End If

                If contentType.IndexOf("image/png") >= 0 Then
                    fileName = "noname.png"
                    fileExtension = "PNG"
                End If

                If contentType.IndexOf("image/jpeg") >= 0 Then
                    fileName = "noname.jpeg"
                    fileExtension = "JPEG"
                End If

                If contentType.IndexOf("application/rtf") >= 0 Or contentType.IndexOf("text/rtf") >= 0 Then
                    fileName = "noname.rtf"
                    fileExtension = "RTF"
                End If

                If contentType.IndexOf("text/plain") >= 0 Then
                    fileName = "noname.txt"
                    fileExtension = "TXT"
                End If

                ' If no known content type matched, the name "noname" with an empty type sends the
                ' URL to the browser below.
                If fileName = "" Then
                    fileName = "noname"
                    fileExtension = ""
                End If
            End If

            cmbEXTENSION.Text = fileExtension

            ' These types are downloaded here and shown from bytes; any other type is handed to
            ' the browser, which requests the URL again on its own.
            Dim browserExtensions As String() = {"JPG", "JPEG", "JPE", "TIF", "TIFF", "PNG", "GIF", "BMP", "PDF", "RTF", "TXT"}
            If Array.IndexOf(browserExtensions, fileExtension) >= 0 Then
                Dim inputStream As Stream = response.GetResponseStream()
                ' A VB array declared with 4096 has upper bound 4096, so the buffer holds 4097
                ' bytes. The loop copies chunks until Read returns 0 at the end of the body.
                Dim buffer(4096) As Byte
                Dim bytesRead = inputStream.Read(buffer, 0, buffer.Length)
                Dim memoryStream As New MemoryStream()
                While bytesRead > 0
                    memoryStream.Write(buffer, 0, bytesRead)
                    bytesRead = inputStream.Read(buffer, 0, buffer.Length)
                End While
                inputStream.Close()
                response.Close()

                PreviewFile(fileName, fileExtension, memoryStream.ToArray())
            Else
                response.Close()
                PreviewWebSite(pathText)
            End If
        Catch ex As Exception
            ' The response may be Nothing if GetResponse itself threw, so it is closed only when
            ' it exists. The combo is cleared so no stale type stays after a failed request.
            If response IsNot Nothing Then response.Close()
            cmbEXTENSION.Text = ""
            NoPreview("Предварительный просмотр документа недоступен" & vbNewLine & "(не удалось получить сведения о документе: " & ex.Message & ")")
        End Try
    End Sub
    Private Sub Preview3_3_EXT()
        HideWarning()

        Dim pathText As String = tbPATH.Text.Trim()

        If pathText = "" Or pathText.Equals("about:blank", StringComparison.OrdinalIgnoreCase) Or _
                pathText.Equals("http://", StringComparison.OrdinalIgnoreCase) Or _
                pathText.Equals("https://", StringComparison.OrdinalIgnoreCase) Then
            NoPreview("Укажите URL-cсылку на документ")
            Exit Sub
        End If

        Dim uriKindValue As Integer = UriKind.Absolute
        Dim uriCreated As Uri = Nothing
        If Uri.TryCreate(pathText, uriKindValue, uriCreated) = False AndAlso _
            (pathText.StartsWith("http://", StringComparison.OrdinalIgnoreCase) = False And _
            pathText.StartsWith("https://", StringComparison.OrdinalIgnoreCase) = False) Then
            pathText = "http://" & pathText
            tbPATH.Text = pathText
        End If

        Dim userExtension As String = cmbEXTENSION.Text()
        Dim fileExtension As String = ""
        Dim response As Net.HttpWebResponse = Nothing
        Try
            Dim request As Net.HttpWebRequest = Net.WebRequest.Create(pathText)
            request.Credentials = Net.CredentialCache.DefaultCredentials
            request.UseDefaultCredentials = True
            request.CookieContainer = New Net.CookieContainer()
            request.Proxy = Net.WebRequest.DefaultWebProxy
            request.Method = "GET"
            request.Timeout = 60000 '60 sec
            request.UserAgent = UserAgent
            response = request.GetResponse()
            Dim contentDisposition As String = response.Headers.[Get]("Content-Disposition")
            Dim contentType As String = response.Headers.[Get]("Content-Type")
            If contentDisposition Is Nothing Then contentDisposition = ""
            If contentType Is Nothing Then contentType = ""

            ' An HTML answer is only final when the user chose no type. With a type chosen, the
            ' page body is downloaded and previewed as that type, and the warning may then be
            ' replaced by the type warning below.
            If contentType.IndexOf("text/html") >= 0 Then 'web-страница или неверный формат копируемого объекта
                SetWarning("Ссылка не указывает на документ")
                If userExtension = "" Then
                    response.Close()

                    fileExtension = ""
                    PreviewWebSite(pathText)
                    Exit Sub
                End If
            End If

            Dim fileName As Object = ""
            If contentDisposition.IndexOf("filename") >= 0 Then
                Dim fileNameFirstPos = contentDisposition.IndexOf("filename")
                Dim fileNameQuotePos1 = contentDisposition.IndexOf("""", fileNameFirstPos + 1)
                Dim fileNameQuotePos2 = contentDisposition.IndexOf("""", fileNameQuotePos1 + 1)

                If fileNameFirstPos < fileNameQuotePos1 And fileNameQuotePos1 < fileNameQuotePos2 Then
                    fileName = contentDisposition.Substring(fileNameQuotePos1 + 1, fileNameQuotePos2 - fileNameQuotePos1 - 1)
                    fileName = HttpUtility.UrlDecode(fileName)
                    fileName = Path.GetFileName(CStr(fileName))
                    fileExtension = Path.GetExtension(fileName).TrimStart("."c).ToUpper()
                End If
            End If

            If fileName = "" Or fileExtension = "" Then
                If contentType.IndexOf("application/pdf") >= 0 Then
                    fileName = "noname.pdf"
                    fileExtension = "PDF"
                End If

                If contentType.IndexOf("image/tif") >= 0 Then
                    fileName = "noname.tif"
                    fileExtension = "TIF"
                End If

                If contentType.IndexOf("image/tiff") >= 0 Then
                    fileName = "noname.tiff"
                    fileExtension = "TIFF"
                End If

                If contentType.IndexOf("image/png") >= 0 Then
                    fileName = "noname.png"
                    fileExtension = "PNG"
                End If

                If contentType.IndexOf("image/jpeg") >= 0 Then
                    fileName = "noname.jpeg"
                    fileExtension = "JPEG"
                End If

                If contentType.IndexOf("application/rtf") >= 0 Or contentType.IndexOf("text/rtf") >= 0 Then
                    fileName = "noname.rtf"
                    fileExtension = "RTF"
                End If

                If contentType.IndexOf("text/plain") >= 0 Then
                    fileName = "noname.txt"
                    fileExtension = "TXT"
                End If

                If fileName = "" Then
                    fileName = "noname"
                    fileExtension = ""
                End If
            End If

            ' This applies the same rule as Preview1_1_EXT, but the detected type here comes from
            ' the response headers instead of the file name.
            If fileExtension <> "" Then
                If userExtension = "" Then
                    SetWarning(String.Format("Указать тип {0}?", fileExtension), fileExtension)
                ElseIf userExtension <> fileExtension Then
                    SetWarning(String.Format("Изменить тип на {0}?", fileExtension), fileExtension)
                End If
            End If

            ' The user's choice wins from here on, so it also decides below whether the body is
            ' downloaded or sent to the browser.
            If userExtension <> "" Then fileExtension = userExtension

            Dim browserExtensions As String() = {"JPG", "JPEG", "JPE", "TIF", "TIFF", "PNG", "GIF", "BMP", "PDF", "RTF", "TXT"}
            If Array.IndexOf(browserExtensions, fileExtension) >= 0 Then
                Dim inputStream As Stream = response.GetResponseStream()
                Dim buffer(4096) As Byte
                Dim bytesRead = inputStream.Read(buffer, 0, buffer.Length)
                Dim memoryStream As New MemoryStream()
                While bytesRead > 0
                    memoryStream.Write(buffer, 0, bytesRead)
                    bytesRead = inputStream.Read(buffer, 0, buffer.Length)
                End While
                inputStream.Close()
                response.Close()

                PreviewFile(fileName, fileExtension, memoryStream.ToArray())
            Else
                response.Close()
                PreviewWebSite(pathText)
            End If
        Catch ex As Exception
            If response IsNot Nothing Then response.Close()
            NoPreview("Предварительный просмотр документа недоступен" & vbNewLine & "(не удалось получить сведения о документе: " & ex.Message & ")")
        End Try
    End Sub

    ''' <summary>
    ''' If data is Nothing, source is read as a path; otherwise source serves only as a name, for
    ''' example for the temporary PDF file. The extension must already be upper-case, because the
    ''' comparisons are case-sensitive.
    ''' </summary>
    Private Sub PreviewFile(ByVal source As String, ByVal extension As String, Optional data As Byte() = Nothing)
        Dim browserExtensions As String() = {"JPG", "JPEG", "JPE", "TIF", "TIFF", "PNG", "GIF", "BMP"}
        If Array.IndexOf(browserExtensions, extension) >= 0 Then
            If data Is Nothing Then
                PreviewImage(source)
            Else
                PreviewImageFromBytes(data)
            End If
        ElseIf extension = "PDF" Then
            If data Is Nothing Then
                PreviewPDF(source)
            Else
                PreviewPDFFromBytes(source, data)
            End If
        ElseIf extension = "RTF" Then
            If data Is Nothing Then
                PreviewRTF(source)
            Else
                PreviewRTFFromBytes(source, data)
            End If
        ElseIf extension = "TXT" Then
            If data Is Nothing Then
                PreviewTXT(source)
            Else
                PreviewTXTFromBytes(source, data)
            End If
        Else
            ' Any extension outside these groups, including "", ends here with a message page.
            NoPreview("Предварительный просмотр документа недоступен" & vbNewLine & "(поддерживается просмотр только файлов изображений и документов PDF/RTF)")
        End If
    End Sub
    ''' <summary>
    ''' The page set is emptied and only the message page is added, so earlier previews disappear. A
    ''' message box is shown too only when messageBoxText is not empty.
    ''' </summary>
    Private Sub NoPreview(ByVal text As String, Optional ByVal messageBoxText As String = "")
        tabsPreview.TabPages.Clear()
        tabsPreview.TabPages.Add(tabNoPreview)
        txtNoPreviewMessage.Text = text

        If messageBoxText <> "" Then
            BCCAS.Message.Warning(messageBoxText, "Предварительный просмотр документа")
        End If
    End Sub
    ''' <summary>
    ''' The link's text tells linkExtensionChange_LinkClicked which action to take, and its Tag
    ''' carries the proposed extension. Callers must keep to the text prefixes checked there.
    ''' </summary>
    Private Sub SetWarning(ByVal text As String, Optional ByVal ext As String = Nothing)
        linkExtensionChange.Text = text
        linkExtensionChange.Tag = ext
        panelExtensionWarning.Visible = True
    End Sub
    Private Sub HideWarning()
        panelExtensionWarning.Visible = False
    End Sub

    ''' <summary>
    ''' The previous image is disposed before a new one is loaded, and the pan offset is reset, so a
    ''' new image starts at its top-left corner.
    ''' </summary>
    Private Sub PreviewImageFromBytes(ByVal data As Byte())
        If pbImage.Image IsNot Nothing Then
            pbImage.Image.Dispose()
            pbImage.Image = Nothing
        End If
        MapLocation = Point.Empty
        MouseDownPoint = Point.Empty

        ' Empty content shows an error box and leaves the pages as they were; no message page is
        ' shown.
        If data Is Nothing OrElse data.Length = 0 Then
            BCCAS.Message.Error("Отсутствует содержимое файла", Me.Text)
            Exit Sub
        End If

        Try
            tabsPreview.TabPages.Clear()
            tabsPreview.TabPages.Add(tabImage)
            ' The stream is left open because an Image made with FromStream needs its stream for
            ' as long as the image is used.
            Dim stream As New MemoryStream(data)
            pbImage.Image = Image.FromStream(stream)
            DefineImageSizeMode()
            pbImage.Show()
            Exit Sub
        Catch ex As Exception
            ' Bytes that are not a picture make FromStream throw, and the message page replaces
            ' the image page that was just added.
            NoPreview("Предварительный просмотр документа недоступен", "Данный документ не является изображением.")
            Exit Sub
        End Try
    End Sub
    Private Sub PreviewImage(ByVal source As String)
        If pbImage.Image IsNot Nothing Then
            pbImage.Image.Dispose()
            pbImage.Image = Nothing
        End If
        MapLocation = Point.Empty
        MouseDownPoint = Point.Empty

        If source = "" Then
            NoPreview("Укажите ссылку на файл документа")
            Exit Sub
        End If
        If IO.File.Exists(source) = False Then
            NoPreview("Предварительный просмотр документа недоступен", "Файл документа, по указанному пути не найден. Проверьте, что файл существует.")
            Exit Sub
        End If

        Try
            tabsPreview.TabPages.Clear()
            tabsPreview.TabPages.Add(tabImage)
            ' Reading the whole file into memory first means the image does not keep the file on
            ' disk open.
            Dim stream As New MemoryStream(File.ReadAllBytes(source))
            pbImage.Image = Image.FromStream(stream)
            DefineImageSizeMode()
            pbImage.Show()
            Exit Sub
        Catch ex As Exception
            NoPreview("Предварительный просмотр документа недоступен", "Данный документ не является изображением или доступ к файлу ограничен. Проверьте расширение файла.")
            Exit Sub
        End Try
    End Sub
    Private Sub PreviewPDF(ByVal source As String)
        ' The browser is stopped and sent through two interim addresses before the document path
        ' is loaded into it.
        webDocument.Stop()
        webDocument.Navigate("about:blank")
        webDocument.Navigate("http://localhost/")

        Try
            tabsPreview.TabPages.Clear()
            tabsPreview.TabPages.Add(tabWeb)
            webDocument.Navigate(source)
            Exit Sub
        Catch ex As Exception
            NoPreview("Предварительный просмотр документа недоступен", "Данный документ не является документом PDF или доступ к файлу ограничен. Проверьте расширение файла.")
            Exit Sub
        End Try
    End Sub
    Private Sub PreviewRTF(ByVal source As String)
        Try
            ' The text box is loaded before the pages are switched, so on failure only NoPreview
            ' changes the pages.
            richTextBox.LoadFile(source, RichTextBoxStreamType.RichText)
            tabsPreview.TabPages.Clear()
            tabsPreview.TabPages.Add(tabRTF)
            Exit Sub
        Catch ex As Exception
            NoPreview("Предварительный просмотр документа недоступен", "Данный документ не является документом RTF или доступ к файлу ограничен. Проверьте расширение файла.")
            Exit Sub
        End Try
    End Sub
    Private Sub PreviewTXT(ByVal source As String)
        Try
            ' This uses the same control and page as RTF; PlainText loads the file without
            ' interpreting RTF codes.
            richTextBox.LoadFile(source, RichTextBoxStreamType.PlainText)
            tabsPreview.TabPages.Clear()
            tabsPreview.TabPages.Add(tabRTF)
            Exit Sub
        Catch ex As Exception
            NoPreview("Предварительный просмотр документа недоступен", "Данный документ не является документом TXT или доступ к файлу ограничен. Проверьте расширение файла.")
            Exit Sub
        End Try
    End Sub
    Private Sub PreviewPDFFromBytes(ByVal fileName As String, ByVal data As Byte())
        webDocument.Stop()
        webDocument.Navigate("about:blank")
        webDocument.Navigate("http://localhost/")

        Try
            tabsPreview.TabPages.Clear()
            tabsPreview.TabPages.Add(tabWeb)
            ' The GUID prefix gives each preview its own temporary file, so two documents with the
            ' same name do not overwrite each other. The code treats an empty return as a failure
            ' to create the file.
            Dim source As String = BCCAS.SpecialDirectory.CreateTempFile(Guid.NewGuid().ToString() + "_" + fileName)
            If source = "" Then
                NoPreview("Предварительный просмотр документа недоступен", "Не удалось сохранить файл документа, хранящийся в базе данных, во временном каталоге пользователя.")
                Exit Sub
            End If
            IO.File.WriteAllBytes(source, data)
            webDocument.Navigate(source)
            Exit Sub
        Catch ex As Exception
            NoPreview("Предварительный просмотр документа недоступен", "Данный документ не является документом PDF.")
            Exit Sub
        End Try
    End Sub
    Private Sub PreviewRTFFromBytes(ByVal fileName As String, ByVal data As Byte())
        Try
            ' The bytes are read straight from memory, so no temporary file is needed, unlike for
            ' PDF.
            Using stream As New MemoryStream(data)
                richTextBox.LoadFile(stream, RichTextBoxStreamType.RichText)
            End Using
            tabsPreview.TabPages.Clear()
            tabsPreview.TabPages.Add(tabRTF)
            Exit Sub
        Catch ex As Exception
            NoPreview("Предварительный просмотр документа недоступен", "Данный документ не является документом RTF.")
            Exit Sub
        End Try
    End Sub
    Private Sub PreviewTXTFromBytes(ByVal fileName As String, ByVal data As Byte())
        Try
            Using stream As New MemoryStream(data)
                richTextBox.LoadFile(stream, RichTextBoxStreamType.PlainText)
            End Using
            tabsPreview.TabPages.Clear()
            tabsPreview.TabPages.Add(tabRTF)
            Exit Sub
        Catch ex As Exception
            NoPreview("Предварительный просмотр документа недоступен", "Данный документ не является документом TXT.")
            Exit Sub
        End Try
    End Sub
    Private Sub PreviewWebSite(ByVal source As String)
        'setup the wait cursor
        Me.Cursor = Cursors.WaitCursor

        webDocument.Stop()
        webDocument.Hide()
        ' The browser is hidden and blanked, and the loop waits until that blank page is fully
        ' loaded before navigating to the real address. DoEvents lets other UI events run during
        ' each 100 ms pause.
        webDocument.Navigate("about:blank")
        While webDocument.ReadyState <> WebBrowserReadyState.Complete
            Application.DoEvents()
            Threading.Thread.Sleep(100)
        End While
        webDocument.Show()
        Try
            tabsPreview.TabPages.Clear()
            tabsPreview.TabPages.Add(tabWeb)
            ' The extra header sends the same UserAgent value that Preview3_3 used for its own
            ' request.
            webDocument.Navigate(source, Nothing, Nothing, "User-Agent:" & UserAgent)
            Me.Cursor = Cursors.Default
            Exit Sub
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            NoPreview("Предварительный просмотр документа недоступен", "Не удалось отобразить документ, по указанной URL-ссылке. Проверьте, что документ существует.")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Only the left button starts a drag; the recorded point is the base for the next MouseMove
    ''' delta.
    ''' </summary>
    Private Sub pbImage_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbImage.MouseDown
        If _
            e.Button = System.Windows.Forms.MouseButtons.Left Then _
            MouseDownPoint = _
            e.Location
    End Sub
    ''' <summary>
    ''' While the left button is held, the image offset moves by the same amount as the cursor. For
    ''' example, going from x 100 to x 90 lowers MapLocation.X by 10, so the image follows the
    ''' cursor left, and the new point becomes the base for the next move.
    ''' </summary>
    Private Sub pbImage_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pbImage.MouseMove
        If _
            e.Button = Windows.Forms.MouseButtons.Left Then
            Me.MapLocation.X -= _
            (Me.MouseDownPoint.X - e.X)
            Me.MapLocation.Y -= _
            (Me.MouseDownPoint.Y - e.Y)
            Me.MouseDownPoint = _
            e.Location
            Me.pbImage.Invalidate()
        End If
    End Sub
    Private Sub pbImage_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles pbImage.Paint
        ' Custom drawing applies only in Normal mode, which DefineImageSizeMode sets when the
        ' image is larger than the box and scaling is off.
        If pbImage.SizeMode = PictureBoxSizeMode.Normal Then
            With _
                pbImage
                Dim drawImage As Image = .Image
                ' The offset is clamped so no empty area shows past an edge. For example, an image
                ' 1000 wide in a box 400 wide keeps X between -600 and 0.
                If (Me.MapLocation.X > 0) Then
                    Me.MapLocation.X = 0
                End If
                If (Me.MapLocation.X < -(drawImage.Width - .Width)) Then
                    Me.MapLocation.X = -(drawImage.Width - .Width)
                End If
                If (Me.MapLocation.Y > 0) Then
                    Me.MapLocation.Y = 0
                End If
                If (Me.MapLocation.Y < -(drawImage.Height - .Height)) Then
                    Me.MapLocation.Y = -(drawImage.Height - .Height)
                End If

                ' Clearing to white wipes whatever was drawn earlier, so only the image at the
                ' current offset stays visible.
                e.Graphics.Clear(Color.White)

                e.Graphics.DrawImage(drawImage, Me.MapLocation.X, Me.MapLocation.Y, drawImage.Width, drawImage.Height)
            End With
        End If
    End Sub
    ''' <summary>
    ''' A new box size can change which mode fits, so the mode is chosen again and the image
    ''' repainted.
    ''' </summary>
    Private Sub pbImage_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pbImage.Resize
        DefineImageSizeMode()
        Me.pbImage.Invalidate()
    End Sub
    ''' <summary>
    ''' An image that fits both ways is centred. A larger image is zoomed when cbScaleImage is
    ''' checked, or drawn at full size and panned with the SizeAll cursor otherwise. For example, a
    ''' 400x300 box centres a 350x250 image, but an 800x600 image needs Zoom or panning.
    ''' </summary>
    Private Sub DefineImageSizeMode()
        If pbImage.Image Is Nothing Then
            pbImage.Cursor = Cursors.Default
        Else
            If pbImage.Image.Height <= pbImage.Size.Height AndAlso pbImage.Image.Width <= pbImage.Size.Width Then
                pbImage.Cursor = Cursors.Default
                pbImage.SizeMode = PictureBoxSizeMode.CenterImage
            ElseIf cbScaleImage.Checked Then
                pbImage.Cursor = Cursors.Default
                pbImage.SizeMode = PictureBoxSizeMode.Zoom
            Else
                pbImage.Cursor = Cursors.SizeAll
                pbImage.SizeMode = PictureBoxSizeMode.Normal
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggling scaling changes the mode at once and repaints, without reloading the image.
    ''' </summary>
    Private Sub cbScaleImage_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbScaleImage.CheckedChanged
        DefineImageSizeMode()
        pbImage.Invalidate()
    End Sub

    ''' <summary>
    ''' Only URL mode previews on leaving the box. The Tag keeps the last text previewed, so leaving
    ''' without editing does not send the request again, and BeginInvoke runs the slow request after
    ''' the focus change has finished.
    ''' </summary>
    Private Sub tbPATH_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPATH.Leave
        If rbSaveURL.Checked Then
            If tbPATH.Tag Is Nothing OrElse Not (tbPATH.Tag = tbPATH.Text) Then
                tbPATH.Tag = tbPATH.Text
                BeginInvoke(Sub()
                                Preview3_3()
                            End Sub)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The preview runs after the combo has finished handling the selection. The radio buttons pick
    ''' the matching _EXT variant for a path, a database file or a URL.
    ''' </summary>
    Private Sub cmbEXTENSION_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbEXTENSION.SelectionChangeCommitted
        BeginInvoke(Sub()
                        If rbSavePath.Checked Then
                            Preview1_1_EXT()
                        ElseIf rbSaveFile.Checked Then
                            Preview2_2_EXT()
                        ElseIf rbSaveURL.Checked Then
                            Preview3_3_EXT()
                        End If
                    End Sub)
    End Sub

    Private Sub tbPATH_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles tbPATH.Enter
        If rbSaveURL.Checked AndAlso (tbPATH.Text.StartsWith("http://", StringComparison.OrdinalIgnoreCase) And tbPATH.SelectionLength = 0) AndAlso Me.IsHandleCreated Then
            Me.BeginInvoke(New System.Action(Sub()
                                          tbPATH.Select(7, tbPATH.Text.Length - 7)
                                      End Sub))
        End If
    End Sub
    ''' <summary>
    ''' The action is chosen by comparing the link text with the texts that SetWarning callers use.
    ''' </summary>
    Private Sub linkExtensionChange_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkExtensionChange.LinkClicked
        If linkExtensionChange.Text = "Ссылка не указывает на документ" Then
            tbPATH.Focus()
        ElseIf linkExtensionChange.Text.StartsWith("Указать тип ") Then
            ' Setting Text in code does not raise SelectionChangeCommitted, so the handler is
            ' called directly to redo the preview with the extension stored in the Tag.
            cmbEXTENSION.Text = CStr(linkExtensionChange.Tag)
            cmbEXTENSION_SelectionChangeCommitted(cmbEXTENSION, EventArgs.Empty)
        ElseIf linkExtensionChange.Text.StartsWith("Изменить тип на ") Then
            cmbEXTENSION.Text = CStr(linkExtensionChange.Tag)
            cmbEXTENSION_SelectionChangeCommitted(cmbEXTENSION, EventArgs.Empty)
        Else : BCCAS.Message.Warning("Неизвестное действие", "")
        End If
    End Sub
#End Region

End Class
