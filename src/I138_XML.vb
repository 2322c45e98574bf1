Imports System.Text.RegularExpressions
Imports System.Xml.Linq
Imports System.Globalization


''' <summary>
''' Методы обеспечения XML-загрузки (в основном)
''' </summary>
''' <remarks></remarks>
Module I138_XML

    ''' <summary>
    ''' Формирование и проверка на законченность предложения
    ''' </summary>
    ''' <param name="msg">Исходный текст</param>
    ''' <returns>Если строка не пустая -- исходный текст с удаленными
    ''' хвостовыми запятыми, пробелами, знаками табуляции, знаками абзаца,
    ''' знаками переноса строки, знаками точки и гарантированным добавлением
    ''' точки в конце</returns>
    Function Sentence(ByVal msg As String) As String
        ' Any trailing run of these characters is replaced by exactly one period. "Ошибка,. "
        ' becomes "Ошибка.", and an empty string becomes ".".
        Return msg.TrimEnd(" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf, "."c, ","c) & "."
    End Function

    ''' <summary>
    ''' Чтение значения тэга с заданным именем
    ''' </summary>
    ''' <param name="xDoc">XDocument-объект (XElement)</param>
    ''' <param name="tagName">Имя тэга</param>
    ''' <param name="mustExists">Обязательность присутствия читаемого тэга
    ''' (исключение, если отсутствует при параметре True)</param>
    ''' <returns>Значение тэга</returns>
    Function GetXmlTagValue(ByRef xDoc As XElement, ByVal tagName As String, Optional ByVal mustExists As Boolean = True)
        Try
            ' Descendants searches every depth, not only direct children. Single throws when the
            ' tag is absent and also when it occurs more than once, so both cases fail here.
            Return xDoc.Descendants(tagName).Single.Value.Trim
        Catch ex As Exception
            ' With mustExists False, a missing tag and a duplicated tag both return "", just like
            ' an empty tag.
            If mustExists Then
                Throw New XmlTagException("Не удалось прочитать значение элемента <" & tagName & ">.")
            Else
                Return ""
            End If
        End Try
    End Function

    ''' <summary>
    ''' Чтение значения атрибута с заданным именем
    ''' </summary>
    ''' <param name="xDoc">XDocument-объект (XElement)</param>
    ''' <param name="attributeName">Имя атрибута</param>
    ''' <param name="mustExists">Обязательность присутствия читаемого атрибута
    ''' (исключение, если отсутствует при параметре True)</param>
    ''' <returns>Значение тэга</returns>
    Function GetXmlTagAttribute(ByRef xDoc As XElement, ByVal attributeName As String, Optional ByVal mustExists As Boolean = True) As String
        Try
            ' XML does not allow duplicate attributes, so Single fails here only when the
            ' attribute is absent. Unlike tag values, the value is not trimmed.
            Return xDoc.Attributes(attributeName).Single.Value
        Catch ex As Exception
            If mustExists Then
                Throw New XmlTagException("Не удалось прочитать значение атрибута """ & attributeName & """ в элементе <" & xDoc.Name.LocalName & ">.")
            Else
                Return ""
            End If
        End Try
    End Function

    ''' <summary>
    ''' Тип исключения на чтении XML-тэгов
    ''' </summary>
    ''' <remarks></remarks>
    Private Class XmlTagException
        Inherits Exception
        ''' <summary>
        ''' Создание нового типа исключения на чтении XML-тэгов
        ''' </summary>
        ''' <param name="strMessage">Сообщение исключения</param>
        ''' <remarks>Исключение автоматически делает сообщение 
        ''' "предложением" (точки в конце)</remarks>
        Public Sub New(ByVal strMessage As String)
            MyBase.New(strMessage)
        End Sub
        Public Overrides ReadOnly Property Message() As String
            Get
                ' Every message is passed through Sentence, so it always ends in a single period.
                Return Sentence(MyBase.Message)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Выбор типа предоставления документов по Приложению № 1 к Инструкции № 138-И
    ''' </summary>
    ''' <param name="cb">Комбобокс с типами предоставления</param>
    ''' <param name="value">Значение из XML-выгрузки</param>
    ''' <remarks></remarks>
    Public Sub SetTypePred_138(ByRef cb As ComboBox,
                            ByVal value As String)

        ' The capacity of 3 covers the two codes plus one item inserted at the front.
        Dim colComboData As New List(Of KeyValuePair(Of String, Integer))(3)
        colComboData.Add(New KeyValuePair(Of String, Integer)("1 - документы предоставлены резидентом на бумажных носителях", 1))
        colComboData.Add(New KeyValuePair(Of String, Integer)("2 - документы предоставлены резидентом в электронном виде", 2))
        Dim selIndex As Integer

        ' Empty or unknown input inserts an extra first item and selects it, so the original value
        ' stays visible. Empty maps to 0 and unknown to -1.
        Select Case value
            Case "1"
                selIndex = 0
            Case "2"
                selIndex = 1
            Case String.Empty
                colComboData.Insert(0, New KeyValuePair(Of String, Integer)(String.Empty, 0))
                selIndex = 0
            Case Else
                colComboData.Insert(0, New KeyValuePair(Of String, Integer)(value & " - неизвестный способ предоставления", -1))
                selIndex = 0
        End Select

        ' DataSource has to be set before SelectedIndex, because binding a new source resets the
        ' selection.
        cb.DataSource = colComboData
        cb.SelectedIndex = selIndex
    End Sub

    ''' <summary>
    ''' Выбор типа предоставления документов по Приложению № 1 к Инструкции № 181-И (контрактная форма 0409304)
    ''' </summary>
    ''' <param name="cb">Комбобокс с типами предоставления</param>
    ''' <param name="value">Значение из XML-выгрузки</param>
    ''' <remarks>Контракт, условия которого представлены путем проставления отметки о поставке контракта
    ''' на учет в Уполномоченный банк (приказом по контрактам), должен приравниваться к отметке "0"
    ''' </remarks>
    Public Sub SetTypePred_181Contract(ByRef cb As ComboBox,
                        ByVal value As String)

        Dim colComboData As New List(Of KeyValuePair(Of String, Integer))(3)
        colComboData.Add(New KeyValuePair(Of String, Integer)("0 - контракт поставлен на учет в соответствии с пунктом 5.4. Инструкции Банка России № 181-И", 0))
        colComboData.Add(New KeyValuePair(Of String, Integer)("1 - документы предоставлены резидентом на бумажных носителях", 1))
        colComboData.Add(New KeyValuePair(Of String, Integer)("2 - документы предоставлены резидентом в электронном виде", 2))
        Dim selIndex As Integer

        ' "0" is a valid code for this form, so empty maps to -1 and unknown to -2.
        Select Case value
            Case "0"
                selIndex = 0
            Case "1"
                selIndex = 1
            Case "2"
                selIndex = 2
            Case ""
                colComboData.Insert(0, New KeyValuePair(Of String, Integer)("", -1))
                selIndex = 0
            Case Else
                colComboData.Insert(0, New KeyValuePair(Of String, Integer)(value & " - неизвестный способ предоставления", -2))
                selIndex = 0
        End Select

        cb.DataSource = colComboData
        cb.SelectedIndex = selIndex
    End Sub

    ''' <summary>
    ''' Выбор типа предоставления документов по Приложению № 2 к Инструкции № 181-И (форма 0409306, кредитный договор)
    ''' </summary>
    ''' <param name="cb">Комбобокс с типами предоставления</param>
    ''' <param name="value">Значение из XML-выгрузки</param>
    ''' <remarks></remarks>
    Public Sub SetTypePred_181Credit(ByRef cb As ComboBox,
                        ByVal value As String)

        Dim colComboData As New List(Of KeyValuePair(Of String, Integer))(2)
        colComboData.Add(New KeyValuePair(Of String, Integer)("1 - документы предоставлены резидентом на бумажных носителях", 1))
        colComboData.Add(New KeyValuePair(Of String, Integer)("2 - документы предоставлены резидентом в электронном виде", 2))
        Dim selIndex As Integer

        ' The same -1/-2 markers as the contract form are used here, although "0" is not offered.
        Select Case value
            Case "1"
                selIndex = 0
            Case "2"
                selIndex = 1
            Case ""
                colComboData.Insert(0, New KeyValuePair(Of String, Integer)("", -1))
                selIndex = 0
            Case Else
                colComboData.Insert(0, New KeyValuePair(Of String, Integer)(value & " - неизвестный способ предоставления", -2))
                selIndex = 0
        End Select

        cb.DataSource = colComboData
        cb.SelectedIndex = selIndex
    End Sub

    Public Sub SetTypeNaprav_138(ByRef cb As ComboBox, ByVal value As String, Optional insertEmptyItem As Boolean = True)
        Dim colComboData As New List(Of KeyValuePair(Of String, Integer))(4)
        If insertEmptyItem Then
            colComboData.Add(New KeyValuePair(Of String, Integer)("", 0))
        End If
        colComboData.Add(New KeyValuePair(Of String, Integer)("1 - ПС направлен банком ПС резиденту на бумажном носителе", 1))
        colComboData.Add(New KeyValuePair(Of String, Integer)("2 - ПС направлен банком ПС резиденту в электронном виде", 2))
        Dim selIndex As Integer

        ' These indexes count the empty item at position 0 when it was added. An unknown
        ' value is inserted right after it, with -1, and selected.
        Select Case value
            Case "1"
                selIndex = If(insertEmptyItem, 1, 0)
            Case "2"
                selIndex = If(insertEmptyItem, 2, 1)
            Case String.Empty
                If Not insertEmptyItem Then
                    colComboData.Insert(0, New KeyValuePair(Of String, Integer)("", 0))
                End If
                selIndex = 0
            Case Else
                colComboData.Insert(If(insertEmptyItem, 1, 0), New KeyValuePair(Of String, Integer)(value & " - неизвестный способ направления", -1))
                selIndex = If(insertEmptyItem, 1, 0)
        End Select

        cb.DataSource = colComboData
        cb.SelectedIndex = selIndex
    End Sub

    ''' <summary>
    ''' Установка даты в дату-поле в соответствии с датой в XML-выгрузке
    ''' </summary>
    ''' <param name="textBox">Дата-поле для установки</param>
    ''' <param name="value">Дата из XML-выгрузки</param>
    ''' <remarks></remarks>
    Public Sub SetDate(ByRef textBox As MaskedTextBox, _
                               ByVal value As String)
        ' A fixed culture makes the mask behave the same way on every machine.
        textBox.Culture = New CultureInfo("en-US")
        textBox.HidePromptOnLeave = True
        value = value.Trim()
        ' The regex checks only the shape, so "99/99/9999" passes. Only empty or dd/mm/yyyy-shaped
        ' values get a mask and Tag 1. Any other text stays as free text with Tag 0.
        If String.IsNullOrEmpty(value) OrElse
                    Regex.IsMatch(value, "^(\d{2})/(\d{2})/(\d{4})$") Then
            textBox.BeepOnError = True
            textBox.Tag = 1
            ' Each call adds another pair of handlers, so call this once per control.
            AddHandler textBox.Leave, AddressOf textBoxDate_Leave
            AddHandler textBox.Enter, AddressOf textBoxDate_Enter
        Else
            textBox.Tag = 0
        End If
        ' The mask is cleared so the value is shown unchanged. The Enter handler restores the mask
        ' when the field gets focus.
        textBox.Mask = ""
        textBox.Text = value
    End Sub

    ''' <summary>
    ''' Обработка покидания фокуса датой-полем
    ''' </summary>
    ''' <param name="sender">Вызывающий контрол</param>
    ''' <param name="e">Обрабатываемое событие</param>
    ''' <remarks>Данный обработчик сбрасывает маску, если пользователь не заполнил дату</remarks>
    Private Sub textBoxDate_Leave(ByVal sender As Object, ByVal e As EventArgs)
        Dim txtDate = DirectCast(sender, MaskedTextBox)
        ' Tag is set by SetDate. Clearing the mask on a blank field makes it look empty instead of
        ' showing the slashes.
        If Not IsDateExists(txtDate) AndAlso Integer.Parse(txtDate.Tag) = 1 Then
            txtDate.Mask = ""
        End If
    End Sub

    ''' <summary>
    ''' Обработка перехода на датаполе
    ''' </summary>
    ''' <param name="sender">Вызывающий контрол</param>
    ''' <param name="e">Обрабатываемое событие</param>
    ''' <remarks>Данный обработчик устанавливает маску, если дата у контрола была скрыта (см. <c>textBoxDate_Leave</c>)</remarks>
    Private Sub textBoxDate_Enter(ByVal sender As Object, ByVal e As EventArgs)
        Dim txtDate = DirectCast(sender, MaskedTextBox)
        ' The mask is set only when it was cleared, so a mask that is already in place is not
        ' reset while editing.
        If Integer.Parse(txtDate.Tag) = 1 AndAlso String.IsNullOrEmpty(txtDate.Mask) Then
            txtDate.Mask = "00\/00\/0000"
        End If
    End Sub

    ''' <summary>
    '''     <c>True</c> -- проверка формата и адекватности значения в XML
    ''' </summary>
    ''' <param name="xmlDate"></param>
    ''' <param name="dateValue">Значение даты (полученное однозначным путем на успешном превращении)</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IsCorrectXmlDate(ByVal xmlDate As String, ByRef dateValue As Date) As Boolean
        ' "31/02/2020" fails the exact parse. A parsed date with a year before 1900 is also
        ' rejected.
        Return xmlDate.Length = 10 AndAlso
            Date.TryParseExact(xmlDate, "dd'/'MM'/'yyyy",
                                   New System.Globalization.CultureInfo("en-US"),
                                   DateTimeStyles.None, dateValue) AndAlso
            dateValue.Year >= 1900
    End Function
    ''' <summary>
    '''     <c>True</c> -- проверка формата и адекватности значения в XML
    ''' </summary>
    ''' <param name="xmlDate"></param>
    ''' <param name="dateValue">Значение даты (полученное однозначным путем на успешном превращении)</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IsCorrectXmlSmallDatetime(ByVal xmlDate As String, ByRef dateValue As Date) As Boolean
        ' 1900-01-01 to 2079-06-06 is the SQL Server smalldatetime range. Dates outside it are
        ' rejected before storage.
        Return Regex.IsMatch(xmlDate, "^[0-9]{2}/[0-9]{2}/[0-9]{4}$") AndAlso
               Date.TryParseExact(xmlDate, "dd'/'MM'/'yyyy",
                                   CultureInfo.InvariantCulture,
                                   DateTimeStyles.None, dateValue) AndAlso
            dateValue >= New Date(1900, 1, 1) AndAlso
            dateValue <= New Date(2079, 6, 6)
    End Function
    ''' <summary>
    '''     <c>True</c> -- проверка формата и адекватности значения в XML
    ''' </summary>
    ''' <param name="xmlDate"></param>
    ''' <param name="dateValue">Значение даты (полученное однозначным путем на успешном превращении)</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IsCorrectXmlDatetime(ByVal xmlDate As String, ByRef dateValue As Date) As Boolean
        ' 1753-01-01 is the lower bound of SQL Server datetime. There is no upper check, because
        ' the Date type's maximum lies within that range.
        Return Regex.IsMatch(xmlDate, "^[0-9]{2}/[0-9]{2}/[0-9]{4}$") AndAlso
               Date.TryParseExact(xmlDate, "dd'/'MM'/'yyyy",
                                   CultureInfo.InvariantCulture,
                                   DateTimeStyles.None, dateValue) AndAlso
               dateValue >= New Date(1753, 1, 1)
    End Function

    ''' <summary>
    ''' Возвращение ПРОВЕРЕННОЙ на правильный формат даты
    ''' </summary>
    ''' <param name="xmlDate">Строка с датой dd'/'MM'/'yyyy-формата</param>
    ''' <returns>ПРОВЕРЕННАЯ дата из XML-выгрузки</returns>
    ''' <remarks></remarks>
    Function GetXmlDate(ByVal xmlDate As String) As Date
        ' ParseExact throws a FormatException on any other format. Check the string first with one
        ' of the IsCorrect functions.
        Return Date.ParseExact(xmlDate, "dd'/'MM'/'yyyy",
                                   CultureInfo.InvariantCulture,
                                   DateTimeStyles.None)
    End Function

    ''' <summary>
    ''' Проверка, заполнено ли все текстовое представление даты в контроле
    ''' (полное заполнение)
    ''' </summary>
    ''' <param name="controlDate">Проверяемый контрол</param>
    ''' <returns>Возвращаемое значение проверки</returns>
    ''' <remarks></remarks>
    Public Function IsDateExists(ByVal controlDate As MaskedTextBox) As Boolean
        With controlDate
            ' An empty masked field reads as spaces around the literal slashes, which Trim reduces
            ' to "/  /". A partly filled date counts as existing.
            If (.Mask = "" And .Text.Trim = "") Or (.Mask <> "" And .Text.Trim = "/  /") Then
                Return False
            Else
                Return True
            End If
        End With
    End Function

    ''' <summary>
    ''' Применение стандартного Trim для любых текстбоксов
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub textBoxField_Leave(ByVal sender As Object, ByVal e As EventArgs)
        ' MaskedTextBox does not derive from TextBox, so it needs its own cast. Only these two
        ' types receive this handler.
        If TypeOf (sender) Is TextBox Then
            CType(sender, TextBox).Text = CType(sender, TextBox).Text.Trim
        Else
            CType(sender, MaskedTextBox).Text = CType(sender, MaskedTextBox).Text.Trim
        End If
    End Sub
    ''' <summary>
    ''' Установка обработчика на потерю фокуса для всех текстбоксовых полей
    ''' </summary>
    ''' <param name="c">Обновляемый контейнер (например, форма)</param>
    ''' <remarks></remarks>
    Public Sub SetLeaveEventOnTextBoxControls(ByRef c As Control)
        ' The mask is checked at the time of the call. A date box whose mask was cleared by
        ' SetDate therefore gets the trim handler as well.
        If TypeOf (c) Is TextBox OrElse
            (TypeOf (c) Is MaskedTextBox AndAlso String.IsNullOrEmpty(CType(c, MaskedTextBox).Mask)) Then
            AddHandler c.Leave, AddressOf textBoxField_Leave
        End If
        ' The recursion covers nested containers such as panels and group boxes, at any depth.
        If c.Controls IsNot Nothing Then
            For Each cc As Control In c.Controls
                SetLeaveEventOnTextBoxControls(cc)
            Next
        End If
    End Sub

End Module
