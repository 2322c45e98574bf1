' Event handlers for the resident edit form. They save or cancel the record, pick the data folder
' and start moving data to a legal entity. They also build full address strings from address parts
' and keep each country code combo in step with its country name combo, and each territory code
' combo in step with its subject text box. Further handlers check typed codes against the lookup
' lists, owner-draw the territory lists, and filter and format numeric and date input. Many
' handlers for identity, registration-address and date fields end with DisableButtonsToUK. The
' sync handlers act on the paired control only when the source control has focus.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Runtime.Remoting.Contexts
Imports BCCAS.Data
Imports BCCAS.DocumentBillField
Imports ELSANOR.Common
Imports ClosedXML.Excel
Imports ClosedXML.Excel.XLPredefinedFormat.DateTime
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports ELSANOR.DocumentBillField


Partial Public Class FrmRESIDENT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' обработчик - сохранить запись
    ''' </summary>
    Private Sub buttonSave_Click(sender As Object, e As EventArgs) Handles buttonSave.Click
        Save()
    End Sub

    ''' <summary>
    ''' обработчик - отмена ввода/редактирования/удаления записи
    ''' </summary>
    Private Sub buttonCancel_Click(sender As Object, e As EventArgs) Handles buttonCancel.Click
        'Делаем выключение авто проверки,  иначе при закрытии срабатывает проверка  и fcm.Current.EndCurrentEdit() возвращает False
        AutoValidate = Windows.Forms.AutoValidate.Disable
        Close()
    End Sub

    ''' <summary>
    ''' обработчик - показать папку данных SELNEZO
    ''' </summary>
    Private Sub buttonShowFolderSELNEZO_Click(sender As Object, e As EventArgs) Handles buttonShowFolderSELNEZO.Click
        ' The dialog opens at the path currently typed. The text box changes only on OK, so a
        ' cancelled dialog keeps the old path.
        folderDialogSELNEZO.SelectedPath = tbPATH_TO_SELNEZO.Text
        If folderDialogSELNEZO.ShowDialog() = DialogResult.OK Then
            tbPATH_TO_SELNEZO.Text = folderDialogSELNEZO.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' обработчик - перемещение текущих данных в юридическое лицо
    ''' </summary>
    Private Sub buttonToOpenUK_Click(sender As Object, e As EventArgs) Handles buttonToOpenUK.Click
        ' True selects moving only the current record. buttonToAllUK_Click passes False for all
        ' data.
        MoveDataToUK(True)
    End Sub

    ''' <summary>
    ''' обработчик - перемещение всех данных ЦОП в юридическое лицо
    ''' </summary>
    Private Sub buttonToAllUK_Click(sender As Object, e As EventArgs) Handles buttonToAllUK.Click
        MoveDataToUK(False)
    End Sub

    ''' <summary>
    ''' обработчик - заполнить адрес
    ''' </summary>
    Private Sub buttonFillAdress_Click(sender As Object, e As EventArgs) Handles buttonFillAdress.Click
        ' The parts go in this order: index, country name, subject, region, city, settlement,
        ' street, house, building, office. The country name is blanked when tbKSTR holds 643, so
        ' that code yields an address without a country.
        Dim SA = {tbINDEX.Text,
                  If(tbKSTR.Text = "643", "", tbKSTR_Name.Text),
                  tbSUB.Text,
                  tbREGION.Text,
                  tbCITY.Text,
                  tbPUNKT.Text,
                  tbSTREET.Text,
                  tbHOUSE.Text,
                  tbKORPUS.Text,
                  tbOFFICE.Text}
        ' Each part is trimmed and empty parts are dropped before joining, so missing parts leave
        ' no doubled separators. Example: index "123456", code "643", city " A ", street "B", rest
        ' empty gives "123456, A, B".
        Dim newAdress = String.Join(", ", SA.Select(Function(s) s.Trim).Where(Function(s) s <> ""))

        Dim dr = Windows.Forms.DialogResult.Yes
        ' A prompt appears only when the full address already holds different text. An empty box,
        ' or one equal to the new string, is overwritten silently.
        If Not String.IsNullOrWhiteSpace(tbADRESS.Text) And tbADRESS.Text <> newAdress Then
            dr = BCCAS.Message.Question("Вы уверены, что хотите изменить полный адрес?", groupAdress.Text, True)
        End If

        ' dr starts as Yes, so skipping the question means the address is written.
        If dr = Windows.Forms.DialogResult.Yes Then
            tbADRESS.Text = newAdress
        End If
    End Sub

    ''' <summary>
    ''' обработчик - заполнить адрес места пребывания
    ''' </summary>
    Private Sub buttonFillLiveAdress_Click(sender As Object, e As EventArgs) Handles buttonFillLiveAdress.Click
        ' Same assembly as the registration address. The country code is read from the
        ' cmbLIVE_KSTR combo text and the name from cmbLIVE_KSTR_Name, not from mirror text boxes.
        Dim SA = {tbLIVE_INDEX.Text,
                  If(cmbLIVE_KSTR.Text = "643", "", cmbLIVE_KSTR_Name.Text),
                  tbLIVE_SUB.Text,
                  tbLIVE_REGION.Text,
                  tbLIVE_CITY.Text,
                  tbLIVE_PUNKT.Text,
                  tbLIVE_STREET.Text,
                  tbLIVE_HOUSE.Text,
                  tbLIVE_KORPUS.Text,
                  tbLIVE_OFFICE.Text}
        Dim newAdress = String.Join(", ", SA.Select(Function(s) s.Trim).Where(Function(s) s <> ""))

        Dim dr = Windows.Forms.DialogResult.Yes
        ' Same rule as for the registration address: confirmation is needed only when a different
        ' non-empty full address would be replaced.
        If Not String.IsNullOrWhiteSpace(tbLIVE_ADRESS.Text) And tbLIVE_ADRESS.Text <> newAdress Then
            dr = BCCAS.Message.Question("Вы уверены, что хотите изменить полный адрес?", groupLiveAdress.Text, True)
        End If

        If dr = Windows.Forms.DialogResult.Yes Then
            tbLIVE_ADRESS.Text = newAdress
        End If
    End Sub

    ''' <summary>
    ''' обработчик - заполнить адрес места пребывания реквизитами адреса места жительства
    ''' </summary>
    Private Sub buttonFillLiveAdressLikeAdress_Click(sender As Object, e As EventArgs) Handles buttonFillLiveAdressLikeAdress.Click
        'Проверяем введены ли данные
        Dim dr = Windows.Forms.DialogResult.Yes
        ' All stay-address fields, including territory code and full address, are joined only to
        ' test whether anything was entered. A blank result skips the question and copies straight
        ' away.
        Dim t = tbLIVE_INDEX.Text &
                cmbLIVE_KSTR.Text &
                cmbLIVE_OKATO.Text &
                tbLIVE_SUB.Text &
                tbLIVE_REGION.Text &
                tbLIVE_CITY.Text &
                tbLIVE_PUNKT.Text &
                tbLIVE_STREET.Text &
                tbLIVE_HOUSE.Text &
                tbLIVE_KORPUS.Text &
                tbLIVE_OFFICE.Text &
                tbLIVE_ADRESS.Text
        If Not String.IsNullOrWhiteSpace(t) Then
            ' Types U and B get wording about a postal address of a legal entity. Every other
            ' type, including none selected, gets the place-of-stay wording.
            If cmbTYPE.SelectedValue = "U" Or cmbTYPE.SelectedValue = "B" Then
                dr = BCCAS.Message.Question("Вы уверены, что хотите заполнить почтовый адрес реквизитами адреса юридического лица?", groupLiveAdress.Text, True)
            Else
                dr = BCCAS.Message.Question("Вы уверены, что хотите заполнить адрес места пребывания реквизитами адреса места жительства?", groupLiveAdress.Text, True)
            End If
        End If
        If dr = Windows.Forms.DialogResult.Yes Then
            ' Each registration field is copied into its stay counterpart, including the full
            ' address text as it stands, without rebuilding it.
            tbLIVE_INDEX.Text = tbINDEX.Text
            cmbLIVE_KSTR.Text = cmbKSTR.Text
            ' The country name is copied by position, so it lands on the right country only while
            ' both name lists hold the same rows in the same order.
            cmbLIVE_KSTR_Name.SelectedIndex = cmbKSTR_Name.SelectedIndex
            cmbLIVE_OKATO.Text = cmbOKATO.Text
            tbLIVE_SUB.Text = tbSUB.Text
            tbLIVE_REGION.Text = tbREGION.Text
            tbLIVE_CITY.Text = tbCITY.Text
            tbLIVE_PUNKT.Text = tbPUNKT.Text
            tbLIVE_STREET.Text = tbSTREET.Text
            tbLIVE_HOUSE.Text = tbHOUSE.Text
            tbLIVE_KORPUS.Text = tbKORPUS.Text
            tbLIVE_OFFICE.Text = tbOFFICE.Text
            tbLIVE_ADRESS.Text = tbADRESS.Text
        End If
    End Sub

    ''' <summary>
    ''' обработчик - заполнить почтовый адрес
    ''' </summary>
    Private Sub buttonFillPostAdress_Click(sender As Object, e As EventArgs) Handles buttonFillPostAdress.Click
        ' The point (0, Height) in button coordinates is the button's bottom-left corner.
        ' Converting it to screen coordinates drops the menu directly below the button.
        Dim p As Point = New Point(0, buttonFillPostAdress.Height)
        p = buttonFillPostAdress.PointToScreen(p)
        menuFillPostAdress.Show(p)
    End Sub

    Private Sub miLikeAdress_Click(sender As Object, e As EventArgs) Handles miLikeAdress.Click
        ' Only the assembled full address is copied, not its separate parts.
        tbPOST_ADRESS.Text = tbADRESS.Text
    End Sub

    Private Sub miLikeLiveAdress_Click(sender As Object, e As EventArgs) Handles miLikeLiveAdress.Click
        ' Copies the stay address string as it stands; nothing is rebuilt from the parts.
        tbPOST_ADRESS.Text = tbLIVE_ADRESS.Text
    End Sub

    ''' <summary>
    ''' обработчик - выбор типа лица
    ''' </summary>
    Private Sub cmbTYPE_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbTYPE.SelectionChangeCommitted
        ' SelectionChangeCommitted fires on user picks, not on programmatic value changes. The
        ' layout refresh therefore runs only when the user changes the type.
        MakeupForm()
        DisableButtonsToUK()
    End Sub

    ''' <summary>
    ''' обработчик - выбор признака резидентности
    ''' </summary>
    Private Sub cmbPR_REZ_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbPR_REZ.SelectionChangeCommitted
        ' The layout is rebuilt for the new residency sign before the country default below is
        ' considered.
        MakeupForm()
        DisableButtonsToUK()
        'Если добавляем нового резидента (ФЛ) и поле кода страны адреса регистрации пустое, 
        'то заполняем его Россией, чтобы избежать ошибки, если пользователь забыл заполнить страну
        If _userOperation = Action.Insert And cmbPR_REZ.SelectedValue = "R" And cmbKSTR.Text = "" Then
            cmbKSTR.Text = "643"
            ' First needs a row with KOD 643 in the name list. The code box gets its text first,
            ' and its TextChanged handler then updates the mirror boxes.
            cmbKSTR_Name.SelectedItem = cmbKSTR_Name.Items.Cast(Of DataRowView).First(Function(r) r("KOD") = "643")
        End If
    End Sub

    ''' <summary>
    ''' обработчик - изменение кода страны в адресе регистрации
    ''' </summary>
    Private Sub cmbKSTR_TextChanged(sender As Object, e As EventArgs) Handles cmbKSTR.TextChanged
        ' Runs only while the user types in the code box. FirstOrDefault returns Nothing for an
        ' unknown code, which clears the name selection instead of leaving a stale country.
        If cmbKSTR.Focused Then cmbKSTR_Name.SelectedItem = cmbKSTR_Name.Items.Cast(Of DataRowView).FirstOrDefault(Function(r) r("KOD") = cmbKSTR.Text)

        ' tbKSTR mirrors the code only when the list holds it. Otherwise both mirror boxes are
        ' cleared, so the address builder at the top sees no country name.
        If cmbKSTR.Items.Cast(Of DataRowView).Any(Function(r) r("KOD") = cmbKSTR.Text) Then
            tbKSTR.Text = cmbKSTR.Text
        Else
            tbKSTR.Text = ""
            tbKSTR_Name.Text = ""
        End If

        ' An empty code or 643 enables the territory code and subject. Any other three-character
        ' code disables them. Other lengths leave the state as it was. Example: while typing "8",
        ' "84" nothing changes; "840" disables.
        If cmbKSTR.Text.Trim = "" Or cmbKSTR.Text = "643" Then
            cmbOKATO.Enabled = True
            tbSUB.Enabled = True
        ElseIf cmbKSTR.Text.Trim.Length = 3 Then
            cmbOKATO.Enabled = False
            tbSUB.Enabled = False
        End If
        DisableButtonsToUK()
    End Sub

    ''' <summary>
    ''' обработчик - изменение длинного названия страны в адресе регистрации
    ''' </summary>
    Private Sub cmbKSTR_Name_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbKSTR_Name.SelectedValueChanged
        ' Reverse sync, acting only when the name combo has focus. First needs the selected KOD to
        ' exist in the code list.
        If cmbKSTR_Name.Focused Then cmbKSTR.SelectedItem = cmbKSTR.Items.Cast(Of DataRowView).First(Function(r) r("KOD") = cmbKSTR_Name.SelectedValue)
        ' tbKSTR_Name receives the NAMES column of the chosen row. This is the text the address
        ' builder uses for foreign countries.
        If cmbKSTR_Name.SelectedItem IsNot Nothing Then tbKSTR_Name.Text = CType(cmbKSTR_Name.SelectedItem, DataRowView)("NAMES")
    End Sub

    ''' <summary>
    ''' обработчик - изменение ИНН
    ''' </summary>
    Private Sub tbINN_TextChanged(sender As Object, e As EventArgs) Handles tbINN.TextChanged
        ' INN and KPP are filtered as numbers and also refresh the move buttons. KIO, OKPOR and
        ' NSET below are only filtered.
        FiltrInputNumber(sender)
        DisableButtonsToUK()
    End Sub

    ''' <summary>
    ''' обработчик - изменение КПП
    ''' </summary>
    Private Sub tbKPP_TextChanged(sender As Object, e As EventArgs) Handles tbKPP.TextChanged
        FiltrInputNumber(sender)
        DisableButtonsToUK()
    End Sub

    ''' <summary>
    ''' обработчик - изменение КИО
    ''' </summary>
    Private Sub tbKIO_TextChanged(sender As Object, e As EventArgs) Handles tbKIO.TextChanged
        FiltrInputNumber(sender)
    End Sub

    ''' <summary>
    ''' обработчик - изменение ОКПОР
    ''' </summary>
    Private Sub tbOKPOR_TextChanged(sender As Object, e As EventArgs) Handles tbOKPOR.TextChanged
        FiltrInputNumber(sender)
    End Sub

    ''' <summary>
    ''' обработчик - изменение ОГРН
    ''' </summary>
    Private Sub tbOGRN_TextChanged(sender As Object, e As EventArgs) Handles tbOGRN.TextChanged
        DisableButtonsToUK()
    End Sub

    ''' <summary>
    ''' обработчик - изменение кода страны в адресе места пребывания
    ''' </summary>
    Private Sub cmbLIVE_KSTR_TextChanged(sender As Object, e As EventArgs) Handles cmbLIVE_KSTR.TextChanged
        ' Mirrors the registration-country handler but keeps no mirror text boxes and does not
        ' refresh the move buttons.
        If cmbLIVE_KSTR.Focused Then cmbLIVE_KSTR_Name.SelectedItem = cmbLIVE_KSTR_Name.Items.Cast(Of DataRowView).FirstOrDefault(Function(r) r("KOD") = cmbLIVE_KSTR.Text)

        ' Same enable rule as the registration address: empty or 643 enables, any other
        ' three-character code disables, other lengths leave the state unchanged.
        If cmbLIVE_KSTR.Text.Trim = "" Or cmbLIVE_KSTR.Text = "643" Then
            cmbLIVE_OKATO.Enabled = True
            tbLIVE_SUB.Enabled = True
        ElseIf cmbLIVE_KSTR.Text.Trim.Length = 3 Then
            cmbLIVE_OKATO.Enabled = False
            tbLIVE_SUB.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' обработчик - изменение длинного названия страны в адресе места пребывания
    ''' </summary>
    Private Sub cmbLIVE_KSTR_Name_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbLIVE_KSTR_Name.SelectedValueChanged
        ' Acts only when the name combo has focus. First needs the selected KOD to exist in the
        ' code list.
        If cmbLIVE_KSTR_Name.Focused Then cmbLIVE_KSTR.SelectedItem = cmbLIVE_KSTR.Items.Cast(Of DataRowView).First(Function(r) r("KOD") = cmbLIVE_KSTR_Name.SelectedValue)
    End Sub

    ''' <summary>
    ''' обработчик - проверка введения кода страны адреса регистрации
    ''' </summary>
    Private Sub cmbKSTR_Validating(sender As Object, e As CancelEventArgs) Handles cmbKSTR.Validating
        ' ptype is empty when no type is selected. Only F switches the message wording to place of
        ' residence.
        Dim ptype As String = If(cmbTYPE.SelectedIndex = -1, "", cmbTYPE.SelectedValue)
        ' An empty code passes. Any other text must match a list entry exactly; otherwise the
        ' error is shown and e.Cancel keeps focus in the combo.
        If cmbKSTR.Text.Trim <> "" And cmbKSTR.FindStringExact(cmbKSTR.Text) = -1 Then BCCAS.Message.Error($"Код страны {If(ptype = "F", "места жительства", "регистрации")} «{cmbKSTR.Text.Trim}» отсутствует в справочнике.", Text) : e.Cancel = True
    End Sub

    ''' <summary>
    ''' обработчик - проверка введения кода территории РФ адреса регистрации
    ''' </summary>
    Private Sub cmbOKATO_Validating(sender As Object, e As CancelEventArgs) Handles cmbOKATO.Validating
        ' Same rule for the territory code. The group caption, lower-cased, names which address
        ' failed.
        If cmbOKATO.Text.Trim <> "" And cmbOKATO.FindStringExact(cmbOKATO.Text) = -1 Then BCCAS.Message.Error($"Код территории РФ «{cmbOKATO.Text.Trim}» ({groupAdress.Text.ToLower}) отсутствует в справочнике ОКАТО.", Text) : e.Cancel = True
    End Sub

    ''' <summary>
    ''' обработчик - проверка введения кода страны адреса пребывания
    ''' </summary>
    Private Sub cmbLIVE_KSTR_Validating(sender As Object, e As CancelEventArgs) Handles cmbLIVE_KSTR.Validating
        ' Same check for the stay-address country code. The message names the stay group instead
        ' of choosing wording by person type.
        If cmbLIVE_KSTR.Text.Trim <> "" And cmbLIVE_KSTR.FindStringExact(cmbLIVE_KSTR.Text) = -1 Then BCCAS.Message.Error($"Код страны {groupLiveAdress.Text.ToLower} «{cmbLIVE_KSTR.Text.Trim}» отсутствует в справочнике.", Text) : e.Cancel = True
    End Sub

    ''' <summary>
    ''' обработчик - проверка введения кода территории РФ адреса пребывания
    ''' </summary>
    Private Sub cmbLIVE_OKATO_Validating(sender As Object, e As CancelEventArgs) Handles cmbLIVE_OKATO.Validating
        ' Same check for the stay territory code; an empty entry passes.
        If cmbLIVE_OKATO.Text.Trim <> "" And cmbLIVE_OKATO.FindStringExact(cmbLIVE_OKATO.Text) = -1 Then BCCAS.Message.Error($"Код территории РФ «{cmbLIVE_OKATO.Text.Trim}» ({groupLiveAdress.Text.ToLower}) отсутствует в справочнике ОКАТО.", Text) : e.Cancel = True
    End Sub

    ''' <summary>
    ''' These text handlers for name and registration-address parts do nothing but refresh the move
    ''' buttons on every change.
    ''' </summary>
    Private Sub tbNAMER_TextChanged(sender As Object, e As EventArgs) Handles tbNAMER.TextChanged
        DisableButtonsToUK()
    End Sub

    Private Sub tbREGION_TextChanged(sender As Object, e As EventArgs) Handles tbREGION.TextChanged
        DisableButtonsToUK()
    End Sub

    Private Sub tbCITY_TextChanged(sender As Object, e As EventArgs) Handles tbCITY.TextChanged
        DisableButtonsToUK()
    End Sub

    Private Sub tbPUNKT_TextChanged(sender As Object, e As EventArgs) Handles tbPUNKT.TextChanged
        DisableButtonsToUK()
    End Sub

    Private Sub tbSTREET_TextChanged(sender As Object, e As EventArgs) Handles tbSTREET.TextChanged
        DisableButtonsToUK()
    End Sub

    Private Sub tbHOUSE_TextChanged(sender As Object, e As EventArgs) Handles tbHOUSE.TextChanged
        DisableButtonsToUK()
    End Sub

    Private Sub tbKORPUS_TextChanged(sender As Object, e As EventArgs) Handles tbKORPUS.TextChanged
        DisableButtonsToUK()
    End Sub

    Private Sub tbOFFICE_TextChanged(sender As Object, e As EventArgs) Handles tbOFFICE.TextChanged
        DisableButtonsToUK()
    End Sub
    ''' <summary>
    ''' NSET is filtered as a number and does not affect the move buttons.
    ''' </summary>
    Private Sub tbNSET_TextChanged(sender As Object, e As EventArgs) Handles tbNSET.TextChanged
        FiltrInputNumber(sender)
    End Sub

    ''' <summary>
    ''' обработчик - изменение ОКАТО адреса прописки
    ''' </summary>
    Private Sub cmbOKATO_TextChanged(sender As Object, e As EventArgs) Handles cmbOKATO.TextChanged
        ' Acts only when the user edits the code and it matches a KOD. x holds that row's NAMES.
        If cmbOKATO.Focused And cmbOKATO.Items.Cast(Of DataRowView).Any(Function(r) r("KOD") = cmbOKATO.Text) Then
            Dim x As String = CType(cmbOKATO.Items.Cast(Of DataRowView).First(Function(r) r("KOD") = cmbOKATO.Text), DataRowView)("NAMES")

            ' Code 00 clears the subject. Any other code writes its name into the subject, unless
            ' the subject already equals it ignoring case and surrounding spaces. Since tbSUB is
            ' not focused, its own handler does not push the value back.
            If cmbOKATO.Text = "00" Then
                tbSUB.Text = ""
            ElseIf cmbOKATO.Text <> "00" And Not String.Equals(tbSUB.Text.Trim, x, StringComparison.OrdinalIgnoreCase) Then
                tbSUB.Text = x
            End If
        End If
    End Sub

    Private Sub cmbOKATO_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbOKATO.SelectionChangeCommitted
        ' Reuses the text handler, so picking from the list fills the subject the same way as
        ' typing.
        cmbOKATO_TextChanged(cmbOKATO, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' обработчик - изменение субъекта РФ в адресе прописки
    ''' </summary>
    Private Sub tbSUB_TextChanged(sender As Object, e As EventArgs) Handles tbSUB.TextChanged
        ' Reverse sync: while the user types a subject matching a NAMES value ignoring case, that
        ' row is selected in the combo. cmbOKATO_TextChanged then does nothing because the combo
        ' lacks focus, so the two handlers do not loop.
        If tbSUB.Focused And cmbOKATO.Items.Cast(Of DataRowView).Any(Function(r) String.Equals(r("NAMES"), tbSUB.Text.Trim, StringComparison.OrdinalIgnoreCase)) Then
            cmbOKATO.SelectedItem = cmbOKATO.Items.Cast(Of DataRowView).First(Function(r) String.Equals(r("NAMES"), tbSUB.Text.Trim, StringComparison.OrdinalIgnoreCase))
        End If

        ' The move buttons are refreshed on every subject change, whether or not a territory row
        ' matched.
        DisableButtonsToUK()
    End Sub

    ''' <summary>
    ''' обработчик - изменение ОКАТО адреса пребывания
    ''' </summary>
    Private Sub cmbLIVE_OKATO_TextChanged(sender As Object, e As EventArgs) Handles cmbLIVE_OKATO.TextChanged
        ' Same as the registration handler. The missing "not 00" test gives the same result
        ' because 00 is caught first.
        If cmbLIVE_OKATO.Focused And cmbLIVE_OKATO.Items.Cast(Of DataRowView).Any(Function(r) r("KOD") = cmbLIVE_OKATO.Text) Then
            Dim x As String = CType(cmbLIVE_OKATO.Items.Cast(Of DataRowView).First(Function(r) r("KOD") = cmbLIVE_OKATO.Text), DataRowView)("NAMES")

            If cmbLIVE_OKATO.Text = "00" Then
                tbLIVE_SUB.Text = ""
            ElseIf Not String.Equals(tbLIVE_SUB.Text.Trim, x, StringComparison.OrdinalIgnoreCase) Then
                tbLIVE_SUB.Text = x
            End If
        End If
    End Sub

    Private Sub cmbLIVE_OKATO_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbLIVE_OKATO.SelectionChangeCommitted
        ' Routes a list pick through the text handler so the stay subject is filled as on typing.
        cmbLIVE_OKATO_TextChanged(cmbLIVE_OKATO, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' обработчик - изменение субъекта РФ в адресе пребывания
    ''' </summary>
    Private Sub tbLIVE_SUB_TextChanged(sender As Object, e As EventArgs) Handles tbLIVE_SUB.TextChanged
        ' Selects the stay territory row whose name matches the typed subject; the combo's handler
        ' stays idle because it lacks focus.
        If tbLIVE_SUB.Focused And cmbLIVE_OKATO.Items.Cast(Of DataRowView).Any(Function(r) String.Equals(r("NAMES"), tbLIVE_SUB.Text.Trim, StringComparison.OrdinalIgnoreCase)) Then
            cmbLIVE_OKATO.SelectedItem = cmbLIVE_OKATO.Items.Cast(Of DataRowView).First(Function(r) String.Equals(r("NAMES"), tbLIVE_SUB.Text.Trim, StringComparison.OrdinalIgnoreCase))
        End If
    End Sub

    ''' <summary>
    ''' обработчик - раскрытие списка комбобокса ОКАТО адреса прописки
    ''' </summary>
    Private Sub cmbOKATO_DropDown(sender As Object, e As EventArgs) Handles cmbOKATO.DropDown
        ' The list is widened to span from the combo's left edge to the subject box's right edge,
        ' so the "code - name" lines fit.
        CType(sender, ComboBox).DropDownWidth = tbSUB.Right - cmbOKATO.Left
    End Sub

    ''' <summary>
    ''' обработчик - раскрытие списка комбобокса ОКАТО адреса пребывания
    ''' </summary>
    Private Sub cmbLIVE_OKATO_DropDown(sender As Object, e As EventArgs) Handles cmbLIVE_OKATO.DropDown
        CType(sender, ComboBox).DropDownWidth = tbLIVE_SUB.Right - cmbLIVE_OKATO.Left
    End Sub

    ''' <summary>
    ''' обработчик - прорисовка списка комбобокса ОКАТО адреса прописки
    ''' </summary>
    Private Sub cmbOKATO_DrawItem(sender As Object, e As DrawItemEventArgs) Handles cmbOKATO.DrawItem
        ' Index -1 arrives when there is no item to draw, and then nothing is painted.
        If e.Index >= 0 Then
            'ComboBox с которого пришло событие
            Dim cmbx As ComboBox = CType(sender, ComboBox)

            'вытаскиваем строку из списка по индексу
            Dim drv As DataRowView = cmbx.Items(e.Index)

            ' List entries show "KOD - NAMES". The edit area shows KOD alone, so the closed combo
            ' displays the code while the subject box shows the name.
            Dim s = drv("KOD").ToString & " - " & drv("NAMES").ToString
            If e.State.HasFlag(DrawItemState.ComboBoxEdit) Then s = drv("KOD").ToString

            ' Highlight colours apply only to selected list entries, never to the edit area.
            ' Everything else uses the combo's own colours, with brushes disposed by Using, and a
            ' focus rectangle.
            If e.State.HasFlag(DrawItemState.Selected) And Not e.State.HasFlag(DrawItemState.ComboBoxEdit) Then
                e.Graphics.FillRectangle(SystemBrushes.Highlight, e.Bounds)
                e.Graphics.DrawString(s, e.Font, SystemBrushes.HighlightText, New Point(e.Bounds.X, e.Bounds.Y))
            Else
                Using backBrush As New SolidBrush(cmbx.BackColor), foreBrush As New SolidBrush(cmbx.ForeColor)
                    e.Graphics.FillRectangle(backBrush, e.Bounds)
                    e.Graphics.DrawString(s, e.Font, foreBrush, New Point(e.Bounds.X, e.Bounds.Y))
                End Using
                e.DrawFocusRectangle()
            End If
        End If
    End Sub

    ''' <summary>
    ''' обработчик - прорисовка списка комбобокса ОКАТО адреса пребывания
    ''' </summary>
    Private Sub cmbLIVE_OKATO_DrawItem(sender As Object, e As DrawItemEventArgs) Handles cmbLIVE_OKATO.DrawItem
        ' Same drawing as cmbOKATO_DrawItem, for the stay-address territory list.
        If e.Index >= 0 Then
            'ComboBox с которого пришло событие
            Dim cmbx As ComboBox = CType(sender, ComboBox)

            'вытаскиваем строку из списка по индексу
            Dim drv As DataRowView = cmbx.Items(e.Index)

            Dim s = drv("KOD").ToString & " - " & drv("NAMES").ToString
            If e.State.HasFlag(DrawItemState.ComboBoxEdit) Then s = drv("KOD").ToString

            If e.State.HasFlag(DrawItemState.Selected) And Not e.State.HasFlag(DrawItemState.ComboBoxEdit) Then
                e.Graphics.FillRectangle(SystemBrushes.Highlight, e.Bounds)
                e.Graphics.DrawString(s, e.Font, SystemBrushes.HighlightText, New Point(e.Bounds.X, e.Bounds.Y))
            Else
                Using backBrush As New SolidBrush(cmbx.BackColor), foreBrush As New SolidBrush(cmbx.ForeColor)
                    e.Graphics.FillRectangle(backBrush, e.Bounds)
                    e.Graphics.DrawString(s, e.Font, foreBrush, New Point(e.Bounds.X, e.Bounds.Y))
                End Using
                e.DrawFocusRectangle()
            End If
        End If
    End Sub

    ''' <summary>
    ''' обработчик - изменение даты регистрации
    ''' </summary>
    Private Sub dateDGREG_TextChanged(sender As Object, e As EventArgs) Handles dateDGREG.TextChanged
        ' Every keystroke passes through the date filter. Registration and deregistration dates
        ' also refresh the move buttons.
        FiltrInputDate(sender)
        DisableButtonsToUK()
    End Sub

    ''' <summary>
    ''' обработчик - потеря фокуса датой регистрации
    ''' </summary>
    Private Sub dateDGREG_Leave(sender As Object, e As EventArgs) Handles dateDGREG.Leave
        ' Formatting is deferred to leaving the field, so partial input is not reshaped while
        ' typing.
        FormatInputDate(sender, True)
    End Sub

    ''' <summary>
    ''' обработчик - изменение даты снятия с учёта
    ''' </summary>
    Private Sub dateDGR_TextChanged(sender As Object, e As EventArgs) Handles dateDGR.TextChanged
        FiltrInputDate(sender)
        DisableButtonsToUK()
    End Sub

    ''' <summary>
    ''' обработчик - потеря фокуса датой снятия с учёта
    ''' </summary>
    Private Sub dateDGR_Leave(sender As Object, e As EventArgs) Handles dateDGR.Leave
        FormatInputDate(sender, True)
    End Sub

    ''' <summary>
    ''' обработчик - изменение даты рождения
    ''' </summary>
    Private Sub dateD_ROGD_TextChanged(sender As Object, e As EventArgs) Handles dateD_ROGD.TextChanged
        ' Birth date is filtered as a date and does not affect the move buttons.
        FiltrInputDate(sender)
    End Sub

    ''' <summary>
    ''' обработчик - потеря фокуса датой рождения
    ''' </summary>
    Private Sub dateD_ROGD_Leave(sender As Object, e As EventArgs) Handles dateD_ROGD.Leave
        FormatInputDate(sender, True)
    End Sub

    ''' <summary>
    ''' обработчик - изменение даты выдачи документа
    ''' </summary>
    Private Sub dateID_DATE_TextChanged(sender As Object, e As EventArgs) Handles dateID_DATE.TextChanged
        ' The document issue date is filtered on each change, without refreshing the move buttons.
        FiltrInputDate(sender)
    End Sub

End Class
