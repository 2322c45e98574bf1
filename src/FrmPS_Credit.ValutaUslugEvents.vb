' Handles two controls on the credit form: a currency-code change looks up the currency name and
' reloads the R61 list for that currency's latin code; choosing a service kind shows that
' service's name as a tooltip.
Imports BCCAS
Imports BCCAS.PS_CREDIT
Imports System.Drawing.Drawing2D
Imports System.Math
Imports System.Threading.Thread
Imports System.Net.Mail
Imports System.Web.UI

Imports Microsoft.VisualBasic

Partial Public Class FrmPS_Credit
    Inherits System.Windows.Forms.Form

#Region "TAG ReadValutaName"

    Private Sub tbKVALK_TextChanged(sender As Object, e As EventArgs) Handles tbKVALK.TextChanged
        Dim NameV As String = "", kodControlw As String = "", KOD_LIT_R61 As String = ""
        tbNameValw.Text = ""
        If VK.ReadValutaName(tbKVALK.Text, NameV, kodControlw) = 0 Then
            tbNameValw.Text = NameV
        End If
        If (VK.VALW_GetName(Trim(tbKVALK.Text), NameV) = 0) Then
            tbNameValw.Text = NameV
            ' Only in Add mode are the R62 code and tbNAMEV overwritten, so editing an existing
            ' record keeps its stored values.
            If _userOperation = Action.Add Then
                cmbF2_R62_G1.Text = tbKVALK.Text.Trim()
                tbNAMEV.Text = NameV
            End If

            VK.VALW_GetKodLat(Trim(tbKVALK.Text), KOD_LIT_R61) 'R61
            Me.cmbF2_R61_G2.Items.Clear()
            LIBORRead(Me.cmbF2_R61_G2, KOD_LIT_R61)
            ' Keeps the first three characters and appends the latin code, e.g. "ABCDEF" with
            ' "XYZ" becomes "ABCXYZ".
            If (Len(cmbF2_R61_G2.Text.Trim()) >= 6) Then
                cmbF2_R61_G2.Text = Mid(cmbF2_R61_G2.Text, 1, 3) + KOD_LIT_R61
            End If

        Else
            tbNameValw.Text = ""
            If _userOperation = Action.Add Then
                cmbF2_R62_G1.Text = ""
                tbNAMEV.Text = ""
            End If
            ' An unknown code reloads the list with an empty code and blanks the text.
            Me.cmbF2_R61_G2.Items.Clear()
            LIBORRead(Me.cmbF2_R61_G2, "")
            cmbF2_R61_G2.Text = ""
        End If
    End Sub

#End Region
    Private Sub cmbVID_USLUG_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbVID_USLUG.SelectedIndexChanged
        ' The selected index is used directly as a row number in the first table, so the combo
        ' items must follow that table's row order.
        If cmbVID_USLUG.SelectedIndex >= 0 Then
            TTKodUsl.SetToolTip(cmbVID_USLUG, DS_VID_USLUG.Tables(0).Rows(cmbVID_USLUG.SelectedIndex)("NAME_USLUG").ToString)
        Else
            TTKodUsl.SetToolTip(cmbVID_USLUG, "")
        End If
    End Sub


End Class
