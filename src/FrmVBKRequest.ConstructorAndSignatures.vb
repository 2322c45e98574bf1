' Builds the request form: the constructor loads the currency and authorized-person lookups into
' their combo boxes from stored procedures, binds an empty parts grid, and restores the signer's
' name, phone and e-mail saved per bank in the ini file. The lookups are bound before the saved
' texts are applied, so the restored values are not replaced by the first list item.
Imports BCCAS
Imports BCCAS.Data
Imports System.Data.SqlClient

Partial Public Class FrmVBKRequest
    Inherits System.Windows.Forms.Form

    Private WithEvents btnAboutFillFromXml As System.Windows.Forms.PictureBox

    Dim listO_CLOSE As New List(Of String)
    Dim listO_CLOSE_DESC As New List(Of String)
    ''' <summary>
    ''' Each entry is a code, then " - ", then the description text.
    ''' </summary>
    Public O_CLOSE_138I_DESC As IList =
        {
            "7.1.1 - Перевод ПС из банка ПС в связи с переводом контракта (кредитного договора) на обслуживание в другой УБ (в другой филиал этого УБ, из ГО в филиал этого УБ, из филиала в ГО этого УБ), а также закрытие",
            "7.1.2 - Исполнение сторонами всех обязательств по контракту (кредитному договору), включая исполнение обязательств третьим лицом - резидентом (другим лицом - резидентом)",
            "7.1.3 - Уступка резидентом требования по контракту (кредитному договору) другому лицу - резиденту или перевод долга резидентом по контракту (кредитному договору) на другое лицо - резидента",
            "7.1.4 - Уступка резидентом требования по контракту (кредитному договору) нерезиденту",
            "7.1.5 - Исполнение (прекращение) обязательств по контракту (кредитному договору) по иным, не указанным в подпунктах 7.1.2 - 7.1.4, основаниям, предусмотренным законодательством РФ",
            "7.1.6 - Прекращение или отсутствие оснований в контракте (кредитном договоре), требующих оформления ПС",
            "7.9 - Истечение 180 календарных дней, следующих за датой завершения исполнения всех обязательств по контракту (кредитному договору)",
            "13.1 - Отзыв лицензии на осуществление банковских операций у уполномоченного банка",
            "15.1 - Перевод ПС в случае реорганизации банка ПС или закрытия филиала уполномоченного банка, являющегося банком ПС",
            "20.4 - Общая сумма обязательств кредитного договора не превышает в эквиваленте 50 тыс. долларов США или ПС оформлен физическим лицом - резидентом (не являющимся индивидуальным",
            "3671-У - Указание Банка России № 3671-У от 11 июня 2015 года"
        }


    ''' <summary>
    ''' Binds the currency combo to the stored procedure's result. On a failed query or an empty
    ''' table it shows an error and leaves cmbVALK unbound.
    ''' </summary>
    Private Sub ReadValw()
        Dim exi = Security.Sql.ExecuteQuery(Current.Sql.NewSqlCommand("dbo.VALW_SELECT", CommandType.StoredProcedure))
        ' In this single-line If, the Return belongs to the If, so it runs only on failure.
        If exi.Status <> Security.ExecuteCommandStatus.Success Then Message.Error("Ошибка чтения справочника кодов валют.", exi.Error, Text) : Return
        If exi.DT.Rows.Count = 0 Then Message.Error("Заполните справочник кодов валют.", "") : Return
        cmbVALK.DataSource = exi.DT
    End Sub

    ''' <summary>
    ''' Fills the signer combo with this bank's authorized persons, using a fixed "*" value and
    ''' BLOCK_STATUS 0. Unlike ReadValw, an empty result still gets bound.
    ''' </summary>
    Private Sub FillSignatures()
        Dim cmd = Current.Sql.NewSqlCommand("dbo.UPOLNOMB_SELECT_181", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@PR_DFMVK_1216", "*")
            .AddWithValue("@BLOCK_STATUS", 0)
        End With

        Dim exi = Security.Sql.ExecuteQuery(cmd)
        If exi.Status <> Security.ExecuteCommandStatus.Success Then Message.Error("Ошибка чтения информации уполномоченных лиц Банка.", exi.Error, Text) : Return
        cmbFIOUpolnomB.DataSource = exi.DT
    End Sub

    Public Sub New()
        InitializeComponent()
        ReadValw()
        rb181I.Checked = True
        FillSignatures()
        ResetControls(Me)

        ' The grid is bound through a BindingSource to a table that starts empty, with an integer
        ' ID column and three string columns.
        Dim bs As New BindingSource
        Dim dt As New DataTable
        dt.Columns.Add("XML_VBK_IN_PART_ID", GetType(Integer))
        dt.Columns.Add("D101", GetType(String))
        dt.Columns.Add("D102", GetType(String))
        dt.Columns.Add("D103", GetType(String))

        bs.DataSource = dt
        gvIN_PART.DataSource = bs

        ' Trailing backslashes and spaces are trimmed, so "C:\Out\\ " becomes "C:\Out".
        tbFilePath.Text = gPathToVBKRequest.TrimEnd({"\"c, " "c})


        SetLabelsBold(CType(Me, Windows.Forms.Control))

        AddHandlerKeyDown(Me)
        ' Keys are prefixed with the bank ID, so each bank keeps its own saved values. A missing
        ' key gives an empty string.
        cmbFIOUpolnomB.Text = Current.Inifile.Read(gBANK_ID & "_XML_VBK_REQUEST_FIO", "")
        tbTelefon.Text = Current.Inifile.Read(gBANK_ID & "_XML_VBK_REQUEST_TEL", "")
        tbEMail.Text = Current.Inifile.Read(gBANK_ID & "_XML_VBK_REQUEST_MAIL", "")
        ' For one bank registration number, a fixed e-mail address always overrides the saved
        ' value.
        If Current.Bank.REGNB = "2209/0042" Then
            tbEMail.Text = "controls@bank.example"
        End If
        Me.ActiveControl = Me.tbN_UK
    End Sub

End Class
