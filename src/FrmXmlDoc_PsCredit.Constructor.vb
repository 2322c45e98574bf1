' Loads one transferred passport record for a credit contract by calling the XML_VBK_CREDIT_SELECT
' stored procedure, then spreads its result sets across the form's text boxes, combo boxes and
' grids. Result sets are read by fixed position: tables 0, 1, 3, 8 and 9 each supply one row,
' table 7 supplies one value, and the rest feed grids. IsCorrect becomes True only at the end of
' the constructor, so callers can check it to see whether the form was filled.
Imports System.Data
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Data
Imports System.Xml
Imports ClosedXML.Excel

Partial Public Class FrmXmlDoc_PsCredit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays False when the data fill fails and the constructor returns early; callers should read
    ''' it before showing the form.
    ''' </summary>
    Public IsCorrect As Boolean = False
    Private currentTabs As New Dictionary(Of Integer, TabPage)

    Public Sub New(ByVal _xml_vbk_id As Integer)

        ' Этот вызов является обязательным для конструктора.
        InitializeComponent()

        'Установка триггеров KeyDown, KeyUp, GotFocus для работы с английской раскладкой и вставкой из буфера обмена:
        Dim c1 As Control = Me
        I138_XML.SetLeaveEventOnTextBoxControls(c1)

        XML_VBK_ID = _xml_vbk_id 'Передаем в форму идентификатор XML документа из таблицы XML_VBK
        Dim cmd As New SqlClient.SqlCommand("XML_VBK_CREDIT_SELECT", gConString)
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
        cmd.Parameters.AddWithValue("@XML_VBK_ID", XML_VBK_ID)

        cmd.CommandTimeout = gCommandTimeout
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter(cmd)
        ' If the fill fails, the error is shown and the constructor returns, leaving the controls
        ' empty and IsCorrect False.
        Try
            da.Fill(ds)
        Catch ex As Exception
            Message.Error("Ошибка чтения данных переводного ПС по кредитному договору.", ex, Text)
            Return
        Finally
            ' Runs on success and on failure, so the connection is closed either way.
            cmd.Connection.Close()
        End Try
        Dim dtRow As DataRow
        ' Rows(0) needs the procedure to return at least one row; an empty first table throws
        ' here.
        dtRow = ds.Tables(0).Rows(0)

        cbPasport_20.DataSource = VK.GetVidKontr(False, True)
        tbBank.Text = dtRow.Item("BANK").ToString
        ' PASPORT is cut at fixed positions: characters 0–7, 9–12 and 14–17, then single digits at
        ' 19 and 21. For example, "12345678/1234/5678/1/2" gives "12345678", "1234", "5678", 1 and
        ' 2. A shorter string throws.
        tbPasport_1.Text = dtRow.Item("PASPORT").ToString.Substring(0, 8)
        tbPasport_2.Text = dtRow.Item("PASPORT").ToString.Substring(9, 4)
        tbPasport_3.Text = dtRow.Item("PASPORT").ToString.Substring(14, 4)
        ' The data source is assigned above, so this value can match an item; the same digit is
        ' also kept in Tag.
        cbPasport_20.SelectedValue = Integer.Parse(CStr(dtRow.Item("PASPORT").ToString(19)))
        cbPasport_20.Tag = Integer.Parse(CStr(dtRow.Item("PASPORT").ToString(19)))

        ' The digit is used directly as a list index, so it must fall within cbPasport_22's item
        ' count.
        cbPasport_22.SelectedIndex = Integer.Parse(CStr(dtRow.Item("PASPORT").ToString(21)))

        I138_XML.SetDate(tbDate, dtRow.Item("DATE").ToString)

        ' The record counts as accepted once DATE_MOVE_TO_BCC holds a value.
        IsAccepted = Not IsDBNull(dtRow.Item("DATE_MOVE_TO_BCC"))

        I138_XML.SetTypePred_138(cbKBPr1, dtRow.Item("KB_PR1").ToString)
        I138_XML.SetDate(tbKBDate1, dtRow.Item("KB_DATE1").ToString)
        I138_XML.SetTypeNaprav_138(cbKBPr2, dtRow.Item("KB_PR2").ToString, True)
        I138_XML.SetDate(tbKBDate2, dtRow.Item("KB_DATE2").ToString)

        dtRow = ds.Tables(1).Rows(0)
        tbResident.Text = dtRow.Item("RESIDENT").ToString
        tbSubject.Text = dtRow.Item("SUBJECT").ToString
        tbRajon.Text = dtRow.Item("RAJON").ToString
        tbGorod.Text = dtRow.Item("GOROD").ToString
        tbNPunkt.Text = dtRow.Item("NPUNKT").ToString
        tbUlica.Text = dtRow.Item("ULICA").ToString
        tbDom.Text = dtRow.Item("DOM").ToString
        tbKorpus.Text = dtRow.Item("KORPUS").ToString
        tbOfis.Text = dtRow.Item("OFIS").ToString
        tbRegNum.Text = dtRow.Item("REG_NUM").ToString
        I138_XML.SetDate(tbRegDate, dtRow.Item("REG_DATE").ToString)
        tbInn.Text = dtRow.Item("INN_INN").ToString
        tbKpp.Text = dtRow.Item("INN_KPP").ToString

        gvIN_PART.UpdateDataSource(ds.Tables(2))

        dtRow = ds.Tables(3).Rows(0)
        ' The lists for cbD107 and cbD112 are filled before their Text is assigned below.
        VK.VALWRead(cbD107)
        VK.POGASHENRead(cbD112, 0)
        tbD104.Text = dtRow.Item("D104").ToString
        I138_XML.SetDate(tbD105, dtRow.Item("D105").ToString)
        txtD106.Text = dtRow.Item("D106").ToString
        cbD107.Text = dtRow.Item("D107").ToString
        tbD108.Text = dtRow.Item("D108").ToString
        I138_XML.SetDate(tbD109, dtRow.Item("D109").ToString)
        tbD110.Text = dtRow.Item("D110").ToString
        tbD111.Text = dtRow.Item("D111").ToString
        cbD112.Text = dtRow.Item("D112").ToString


        gvTRANSH.UpdateDataSource(ds.Tables(4))
        gvPS_PEREVOD.UpdateDataSource(ds.Tables(5))
        gvPS_MOD.UpdateDataSource(ds.Tables(6))

        tbPasport0.Text = ds.Tables(7).Rows(0).Item("PASPORT0").ToString

        dtRow = ds.Tables(8).Rows(0)
        tbD127.Text = dtRow.Item("D127").ToString
        tbD128.Text = dtRow.Item("D128").ToString
        tbD129.Text = dtRow.Item("D129").ToString
        tbD130.Text = dtRow.Item("D130").ToString
        tbD131.Text = dtRow.Item("D131").ToString
        tbD132.Text = dtRow.Item("D132").ToString
        tbD133.Text = dtRow.Item("D133").ToString

        dtRow = ds.Tables(9).Rows(0)
        tbGR11.Text = dtRow.Item("GR11").ToString
        tbGR12.Text = dtRow.Item("GR12").ToString
        tbInvest.Text = dtRow.Item("INVEST").ToString
        tbSum.Text = dtRow.Item("SUM").ToString

        gvGRAF_VOZVR.UpdateDataSource(ds.Tables(10))
        gvZAIM.UpdateDataSource(ds.Tables(11))
        gvOPLATA.UpdateDataSource(ds.Tables(13))
        gvSPR_CONFIRM.UpdateDataSource(ds.Tables(14))
        gvZADOL.UpdateDataSource(ds.Tables(15))

        IsCorrect = True
        ' Key handling is attached only after all controls are filled.
        AddHandlerKeyDown(Me)
    End Sub

End Class
