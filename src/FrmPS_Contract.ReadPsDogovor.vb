' Loads one transaction passport record and its underlying contract from SQL Server into this
' form's controls and private fields, using one stored-procedure call per method. Read_PS fetches
' the passport by bank, resident and passport id, and stores the contract keys _dog_id and
' _dog_npp. Read_DOGOVOR uses those keys, so it only finds the matching contract after Read_PS has
' set them. Both methods read only the first row of the first result table and show null columns
' as empty text, zero or an unchecked box. If no row comes back, the form is closed and disposed.
' Both close the shared gConString connection whatever happens.
Imports System
Imports System.Data
Imports System.Text
Imports System.Drawing
Imports System.Drawing.Image
Imports System.Web
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports ClosedXML.Excel
Imports System.Data.SqlClient
Imports System.Resources

Partial Public Class FrmPS_Contract
    Inherits System.Windows.Forms.Form

#Region " Read_PS "

#Region "   Тело подпрограммы"
    ''' <summary>
    ''' Fills the passport controls from the result row and formats dates as dd.MM.yyyy. Besides the
    ''' text boxes, it sets _dog_id, _dog_npp, strTypePS_BeforEdit, the three CurUpolnom ids,
    ''' D_AUTHORISE and D_LOAD for use by other code in the form.
    ''' </summary>
    Private Sub Read_PS()

        Dim oDr As DataSet = New DataSet

        Try
            ' Builds the call by joining the id values into the text. For example, bank 5,
            ' resident 12 and passport 40 give "EXECUTE PS_SELECT_BY_ID  @BANK_ID     = 5,
            ' @RESIDENT_ID = 12, @PS_ID       = 40". The trailing empty string adds nothing.
            Dim sSql$ = "EXECUTE PS_SELECT_BY_ID " & _
                            " @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString & _
                            ", @RESIDENT_ID = " & Me._resident_id.ToString & _
                            ", @PS_ID       = " & Me._ps_id.ToString & _
                        ""
            ' gConString is a connection object, not a string, since Finally calls Close on it.
            ' Fill opens it if it is closed and restores its previous state afterwards.
            Dim dataAdapter As New SqlClient.SqlDataAdapter(sSql, gConString)
            dataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            dataAdapter.Fill(oDr)

            ' With no rows, the user is told, and the form is closed and disposed. Exit Try skips
            ' all the filling below, but Finally still runs. A caller that keeps going after
            ' Read_PS must expect the form to be disposed at this point.
            If oDr.Tables.Item(0).Rows.Count() <= 0 Then
                MsgError("Отсутствует информация о Контракте или Паспорт Сделки не найден." & _
                    vbCrLf & "Обновите список Паспортов сделок (контракты).", Me.Text)
                Me.Close()
                Me.Dispose(True)
                Exit Try
            End If

            ' Each column is checked with IsDBNull before Trim because converting DBNull to a
            ' string throws. Without the check, the exception would jump to Catch and leave every
            ' later control unfilled.
            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("NAMER")) Then
                tbNameR.Text = ""
            Else
                tbNameR.Text = Trim(oDr.Tables.Item(0).Rows(0).Item("NAMER"))
            End If
            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("SUB")) Then
                tbSub.Text = ""
            Else
                tbSub.Text = Trim(oDr.Tables.Item(0).Rows(0).Item("SUB"))
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("REGION")) Then
                tbRegion.Text = ""
            Else
                tbRegion.Text = Trim(oDr.Tables.Item(0).Rows(0).Item("REGION"))
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("CITY")) Then
                tbCity.Text = ""
            Else
                tbCity.Text = Trim(oDr.Tables.Item(0).Rows(0).Item("CITY"))
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("PUNKT")) Then
                tbPunkt.Text = ""
            Else
                tbPunkt.Text = Trim(oDr.Tables.Item(0).Rows(0).Item("PUNKT"))
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("STREET")) Then
                tbStreet.Text = ""
            Else
                tbStreet.Text = Trim(oDr.Tables.Item(0).Rows(0).Item("STREET"))
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("HOUSE")) Then
                tbHouse.Text = ""
            Else
                tbHouse.Text = Trim(oDr.Tables.Item(0).Rows(0).Item("HOUSE"))
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("KORPUS")) Then
                tbKorpus.Text = ""
            Else
                tbKorpus.Text = Trim(oDr.Tables.Item(0).Rows(0).Item("KORPUS"))
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("OFFICE")) Then
                tbOffice.Text = ""
            Else
                tbOffice.Text = Trim(oDr.Tables.Item(0).Rows(0).Item("OFFICE"))
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("OGRN")) Then
                tbOGRN.Text = ""
            Else
                tbOGRN.Text = Trim(oDr.Tables.Item(0).Rows(0).Item("OGRN"))
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("DGR")) Then
                tbDGR.Text = ""
            Else
                ' Format gives the dd.MM.yyyy pattern only if the column already holds a date.
                ' Fields such as D_PS and D_PRED below are passed through Convert.ToDateTime
                ' first.
                tbDGR.Text = Format(oDr.Tables.Item(0).Rows(0).Item("DGR"), "dd.MM.yyyy")
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("INN")) Then
                tbINN.Text = ""
            Else
                tbINN.Text = Trim(oDr.Tables.Item(0).Rows(0).Item("INN"))
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("KPP")) Then
                tbKPP.Text = ""
            Else
                tbKPP.Text = Trim(oDr.Tables.Item(0).Rows(0).Item("KPP"))
            End If

            ' A null DOG_ID or DOG_NPP becomes 0. Read_DOGOVOR then queries with that 0 and
            ' usually ends in its "not found" branch.
            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("DOG_ID")) Then
                Me._dog_id = 0
            Else
                Me._dog_id = System.Convert.ToInt32(oDr.Tables.Item(0).Rows(0).Item("DOG_ID"))
            End If


            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("DOG_NPP")) Then
                Me._dog_npp = 0
            Else
                Me._dog_npp = System.Convert.ToInt32(oDr.Tables.Item(0).Rows(0).Item("DOG_NPP"))

            End If

            ' N_PS is split by fixed positions. Characters 0-7 go to tbN_PS, 9-12 to tbRegN1,
            ' 14-17 to tbRegN2, and the single character at 19 is the type. Positions 8, 13 and 18
            ' are skipped. A value shorter than 20 characters, including a null that ToString
            ' turns into "", makes Substring throw, so control goes to Catch.
            tbN_PS.Text = oDr.Tables.Item(0).Rows(0).Item("N_PS").ToString.Substring(0, 8)
            tbRegN1.Text = oDr.Tables.Item(0).Rows(0).Item("N_PS").ToString.Substring(9, 4)
            tbRegN2.Text = oDr.Tables.Item(0).Rows(0).Item("N_PS").ToString.Substring(14, 4)
            strTypePS_BeforEdit = oDr.Tables.Item(0).Rows(0).Item("N_PS").ToString.Substring(19, 1)
            ' FindString does a case-insensitive prefix match and returns -1 when nothing matches,
            ' which clears the selection. strTypePS_BeforEdit keeps the type as it was stored,
            ' separate from any later change the user makes in the combo.
            Me.cmbKodContract.SelectedIndex = Me.cmbKodContract.FindString(Me.strTypePS_BeforEdit)

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("D_PS")) Then
                tbD_PS.Text = ""
            Else
                tbD_PS.Text = Format(Convert.ToDateTime(oDr.Tables.Item(0).Rows(0).Item("D_PS")), "dd.MM.yyyy")
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("D_PRED")) Then
                tbD_PRED.Text = ""
            Else
                tbD_PRED.Text = Format(Convert.ToDateTime(oDr.Tables.Item(0).Rows(0).Item("D_PRED")), "dd.MM.yyyy")
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("VID_USLUG")) Then
                cmbVID_USLUG.Text = ""
            Else
                ' FindStringExact matches the whole item text, ignoring case. An unknown value
                ' gives -1 and leaves the combo unselected.
                cmbVID_USLUG.SelectedIndex = cmbVID_USLUG.FindStringExact(oDr.Tables.Item(0).Rows(0).Item("VID_USLUG").ToString.Trim)
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("N_PS_OLD")) Then
                tbN_PS_OLD.Text = ""
            Else
                tbN_PS_OLD.Text = Trim(oDr.Tables.Item(0).Rows(0).Item("N_PS_OLD"))
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("N_PS_DR")) Then
                tbN_PS_DR.Text = ""
            Else
                tbN_PS_DR.Text = Trim(oDr.Tables.Item(0).Rows(0).Item("N_PS_DR"))
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("D_CLOSE_DR")) Then
                tbD_CLOSE_DR.Text = ""
            Else
                tbD_CLOSE_DR.Text = Format(oDr.Tables.Item(0).Rows(0).Item("D_CLOSE_DR"), "dd.MM.yyyy")
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("SALDO_VALK_DR")) Then
                cmbSALDO_VALK.Text = ""
            Else
                ' The currency goes into the combo's Text directly instead of through
                ' FindStringExact, so a value that is not in the list is still shown.
                cmbSALDO_VALK.Text = Trim(oDr.Tables.Item(0).Rows(0).Item("SALDO_VALK_DR"))
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("SALDO_SUMK_DR")) Then
                tbSALDO_SUMK_DR.Text = ""
            Else
                tbSALDO_SUMK_DR.Text = Trim(oDr.Tables.Item(0).Rows(0).Item("SALDO_SUMK_DR"))
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("N_PS_MOD_LAST")) Then
                tbN_PS_MOD.Text = ""
            Else
                tbN_PS_MOD.Text = Trim(oDr.Tables.Item(0).Rows(0).Item("N_PS_MOD_LAST"))
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("D_PS_MOD_LAST")) Then
                tbD_PS_MOD.Text = ""
            Else
                tbD_PS_MOD.Text = Format(oDr.Tables.Item(0).Rows(0).Item("D_PS_MOD_LAST"), "dd.MM.yyyy")
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("D_SIGN_PEREOF_LAST")) Then
                tbD_SIGN_PEREOF.Text = ""
            Else
                tbD_SIGN_PEREOF.Text = Format(oDr.Tables.Item(0).Rows(0).Item("D_SIGN_PEREOF_LAST"), "dd.MM.yyyy")
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("D_PRED_PEREOF_LAST")) Then
                tbD_PRED_PEREOF.Text = ""
            Else
                tbD_PRED_PEREOF.Text = Format(oDr.Tables.Item(0).Rows(0).Item("D_PRED_PEREOF_LAST"), "dd.MM.yyyy")
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("PRIM")) Then
                tbPRIM.Text = ""
            Else
                tbPRIM.Text = Trim(oDr.Tables.Item(0).Rows(0).Item("PRIM"))
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("D_CLOSE")) Then
                tbD_CLOSE.Text = ""
            Else
                tbD_CLOSE.Text = Format(oDr.Tables.Item(0).Rows(0).Item("D_CLOSE"), "dd.MM.yyyy")
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("O_CLOSE")) Then
                cmbO_CLOSE.Text = ""
            Else
                cmbO_CLOSE.Text = Trim(oDr.Tables.Item(0).Rows(0).Item("O_CLOSE"))
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("UPOLNOMB_ID")) Then
                Me.CurUpolnomBID = 0
            Else
                ' The id is converted through its trimmed string form. Text that is not numeric
                ' makes CInt throw, and the remaining fields are not filled.
                Me.CurUpolnomBID = CInt(Trim(oDr.Tables.Item(0).Rows(0).Item("UPOLNOMB_ID")))
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("UPOLNOMR_ID1")) Then
                Me.CurUpolnomR1ID = 0
            Else
                Me.CurUpolnomR1ID = CInt(Trim(oDr.Tables.Item(0).Rows(0).Item("UPOLNOMR_ID1")))
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("UPOLNOMR_ID2")) Then
                Me.CurUpolnomR2ID = 0
            Else
                Me.CurUpolnomR2ID = CInt(Trim(oDr.Tables.Item(0).Rows(0).Item("UPOLNOMR_ID2")))
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("D_UPOLNOMB")) Then
                tbDatePodpisiB.Text = ""
            Else
                tbDatePodpisiB.Text = Format(oDr.Tables.Item(0).Rows(0).Item("D_UPOLNOMB"), "dd.MM.yyyy")
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("D_UPOLNOMR1")) Then
                tbDatePodpisiR1.Text = ""
            Else
                tbDatePodpisiR1.Text = Format(oDr.Tables.Item(0).Rows(0).Item("D_UPOLNOMR1"), "dd.MM.yyyy")
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("D_UPOLNOMR2")) Then
                tbDatePodpisiR2.Text = ""
            Else
                tbDatePodpisiR2.Text = Format(oDr.Tables.Item(0).Rows(0).Item("D_UPOLNOMR2"), "dd.MM.yyyy")
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("F1_R61_USL")) Then
                tbF1_R61_USL.Text = ""
            Else
                ' Taken as is with ToString, without the Trim applied to most other text columns.
                tbF1_R61_USL.Text = oDr.Tables.Item(0).Rows(0).Item("F1_R61_USL").ToString
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("F1_R62_SROK")) Then
                cmbF1_R62_SROK.Text = ""
            Else
                cmbF1_R62_SROK.Text = oDr.Tables.Item(0).Rows(0).Item("F1_R62_SROK").ToString
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("F1_R63_D_LIST2")) Then
                tbF1_R63_D_LIST2.Text = ""
            Else
                tbF1_R63_D_LIST2.Text = Format(Convert.ToDateTime(oDr.Tables.Item(0).Rows(0).Item("F1_R63_D_LIST2")), "dd.MM.yyyy")
            End If

            ' These two timestamps keep hours and minutes in 24-hour form, for example 14:05. They
            ' go into fields, not controls.
            D_AUTHORISE = If(IsDBNull(oDr.Tables.Item(0).Rows(0).Item("D_AUTHORISE")), "", _
                            Format(oDr.Tables.Item(0).Rows(0).Item("D_AUTHORISE"), "dd.MM.yyyy HH:mm"))

            D_LOAD = If(IsDBNull(oDr.Tables.Item(0).Rows(0).Item("D_LOAD")), "", _
                            Format(oDr.Tables.Item(0).Rows(0).Item("D_LOAD"), "dd.MM.yyyy HH:mm"))

        Catch ex As Exception
            ' Shows the full exception text including the stack trace. The form stays open with
            ' whatever was filled before the failing column.
            MsgError("Ошибка чтения информации из таблицы PS." & vbCrLf & ex.ToString, Me.Text)
        Finally
            ' Runs on every path, including the empty-result path after the form has been
            ' disposed.
            gConString.Close()
        End Try

    End Sub
#End Region


#End Region

#Region " Read_DOGOVOR "

#Region "   Тело подпрограммы"
    ''' <summary>
    ''' Fills the contract controls for the contract keyed by _dog_id and _dog_npp. When PR_LOAD is
    ''' True, the service-type combo is left as it is, so a value already set by Read_PS is not
    ''' overwritten by the contract's own value.
    ''' </summary>
    Private Sub Read_DOGOVOR(Optional ByVal PR_LOAD As Boolean = False)

        Dim oDr As DataSet = New DataSet

        Try
            ' Built the same way as in Read_PS, with DOG_ID and DOG_NPP added as extra arguments.
            Dim sSql$ = "EXECUTE DOGOVOR_SELECT_BY_NPP " & _
                            " @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString & _
                            ", @RESIDENT_ID = " & Me._resident_id.ToString & _
                            ", @DOG_ID      = " & Me._dog_id.ToString & _
                            ", @DOG_NPP     = " & Me._dog_npp.ToString & _
                        ""
            Dim dataAdapter As New SqlClient.SqlDataAdapter(sSql, gConString)
            dataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            dataAdapter.Fill(oDr)

            ' Same handling as in Read_PS: message, Close, Dispose, then Finally.
            If oDr.Tables.Item(0).Rows.Count() <= 0 Then
                MsgError("Договор не найден.", Me.Text)
                Me.Close()
                Me.Dispose(True)
                Exit Try
            End If
            ' NAMEP, KVALK and VID_KONTR are read without a null check. ToString turns DBNull into
            ' "". N_KONTR (through Trim) and D_KONTR (through Convert.ToDateTime) throw on null
            ' instead, which ends in Catch.
            tbInPartner.Text = oDr.Tables.Item(0).Rows(0).Item("NAMEP").ToString.Trim
            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("NAMES")) Then
                tbCountry.Text = ""
            Else
                tbCountry.Text = oDr.Tables.Item(0).Rows(0).Item("NAMES").ToString.Trim
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("KODS")) Then
                tbKod.Text = ""
            Else
                tbKod.Text = oDr.Tables.Item(0).Rows(0).Item("KODS").ToString.Trim
            End If

            tbN_KONTR.Text = Trim(oDr.Tables.Item(0).Rows(0).Item("N_KONTR"))

            If Not IsDBNull(oDr.Tables.Item(0).Rows(0).Item("N_DOPSOGL")) Then
                tbN_DOPSOGL.Text = oDr.Tables.Item(0).Rows(0).Item("N_DOPSOGL").ToString.Trim
            Else
                tbN_DOPSOGL.Text = ""
            End If

            tbD_KONTR.Text = Format(Convert.ToDateTime(oDr.Tables.Item(0).Rows(0).Item("D_KONTR")), "dd.MM.yyyy")

            If Not IsDBNull(oDr.Tables.Item(0).Rows(0).Item("D_DOPSOGL")) Then
                tbD_DOPSOGL.Text = Format(Convert.ToDateTime(oDr.Tables.Item(0).Rows(0).Item("D_DOPSOGL")), "dd.MM.yyyy")
            Else
                tbD_DOPSOGL.Text = ""
            End If

            tbKVALK.Text = oDr.Tables.Item(0).Rows(0).Item("KVALK").ToString.Trim
            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("SUMK")) Then
                ' A null amount shows this fixed marker text rather than a blank, so code that
                ' reads tbSUMK back must treat the marker as "no amount".
                tbSUMK.Text = "б/с"
            Else
                tbSUMK.Text = oDr.Tables.Item(0).Rows(0).Item("SUMK").ToString.Trim
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("D_END")) Then
                tbD_END.Text = ""
            Else
                tbD_END.Text = Format(oDr.Tables.Item(0).Rows(0).Item("D_END"), "dd.MM.yyyy")
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("R3_G7")) Then
                tbR3_G7.Text = ""
            Else
                tbR3_G7.Text = oDr.Tables.Item(0).Rows(0).Item("R3_G7").ToString.Trim
            End If

            ' Only whether the column is null matters here. Any stored value, even zero or false,
            ' checks the box.
            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("F1_R3_G8")) Then
                tbF1_R3_G8.Checked = False
            Else
                tbF1_R3_G8.Checked = True
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("F1_R3_G9")) Then
                chkF1_R3_G9.Checked = False
            Else
                chkF1_R3_G9.Checked = True
            End If

            If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("F1_R3_G10")) Then
                chkF1_R3_G10.Checked = False
            Else
                chkF1_R3_G10.Checked = True
            End If

            ' Skipped when PR_LOAD is True. Otherwise the contract's VID_USLUG replaces the
            ' selection, matched the same way as in Read_PS.
            If Not PR_LOAD Then
                If IsDBNull(oDr.Tables.Item(0).Rows(0).Item("VID_USLUG")) Then
                    cmbVID_USLUG.Text = ""
                Else
                    cmbVID_USLUG.SelectedIndex = cmbVID_USLUG.FindStringExact(oDr.Tables.Item(0).Rows(0).Item("VID_USLUG").ToString.Trim)
                End If
            End If


            ' Kept in _dog_type for use elsewhere in the form. A null becomes "".
            Me._dog_type = oDr.Tables.Item(0).Rows(0).Item("VID_KONTR").ToString

        Catch ex As Exception
            ' Unlike Read_PS, only the exception message is shown here, without the stack trace.
            MsgError("Ошибка чтения информации из таблицы DOGOVOR." & vbCrLf & ex.Message.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try

    End Sub
#End Region
#End Region

End Class
