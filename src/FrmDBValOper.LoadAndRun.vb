Imports BCCAS
Imports BCCAS.Data
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Deployment.Application

Partial Public Class FrmDBValOper
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the filter controls in a fixed order: saved Excel path, residents, PS list, direction,
    ''' two currency lists, then operation types. The first loader that returns a nonzero result
    ''' ends the load, so the controls after it stay unfilled.
    ''' </summary>
    Private Sub FrmDBValOper_Load( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles MyBase.Load

        ExcelAvailable = VK.CheckExcel

        Dim result As Integer
        Dim ini As String = ""

        ' If the INI read raises an error, execution continues and ini stays "", so the path box
        ' ends up empty.
        On Error Resume Next
        ini = INIFILES.GetPrivateIni(Common.gAppName, "DB_VAL_OPER_EXCEL_PATH", Common.gBCCASSETFileName)
        On Error GoTo 0
        If ini.Trim.Length > 0 Then
            Me.tbPathToDOC.Text = ini.Trim
        Else
            Me.tbPathToDOC.Text = ""
        End If

        ' "< все >" is added before the loader runs, so it sits at index 0, which SelectedIndex =
        ' 0 selects here and btnClear restores later.
        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        result = VK.Read_Residents(cmbResidents, DS_Residents, True, -1)
        ' On failure the residents list is emptied, including the "all" entry, and the lookup and
        ' selection buttons are disabled.
        If result <> 0 Then
            cmbResidents.Items.Clear()
            Me.btnFindResident.Enabled = False
            Me.btnFindPS.Enabled = False
            Me.btnSelectAll.Enabled = False
            Me.btnUnSelectAll.Enabled = False

            Return
        Else
            cmbResidents.SelectedIndex = 0
        End If

        cmbPS.Items.Clear()
        cmbPS.Items.Add("< все >")
        cmbPS.SelectedIndex = 0

        cmbNaprav.SelectedIndex = 0

        cmbKVALP.Items.Clear()
        result = VK.VALWRead(cmbKVALP)
        If result <> 0 Then
            Me.btnSelectAll.Enabled = False
            Me.btnUnSelectAll.Enabled = False

            Return
        Else
            ' Index -1 leaves no currency chosen until the user picks one.
            cmbKVALP.SelectedIndex = -1
        End If

        cmbKVALK.Items.Clear()
        result = VK.VALWRead(cmbKVALK)
        If result <> 0 Then
            Me.btnSelectAll.Enabled = False
            Me.btnUnSelectAll.Enabled = False

            Return
        Else
            cmbKVALK.SelectedIndex = -1
        End If

        Me.ChkListKODOP.Items.Clear()
        result = VK.Read_VIDOP_ForCheckedListBox(Me.ChkListKODOP, "01.03.2018")
        If result <> 0 Then
            Me.ChkListKODOP.Items.Clear()
            Me.btnSelectAll.Enabled = False
            Me.btnUnSelectAll.Enabled = False

            Return
        End If
        ' Every operation type starts checked.
        VK.ChkLstBoxSelectAll(Me.ChkListKODOP)

        Common.SetLabelsBold(Me)
    End Sub

    ''' <summary>
    ''' Combo boxes are reset to index 0 only when they hold items, since setting index 0 on an
    ''' empty list throws.
    ''' </summary>
    Private Sub btnClear_Click( _
ByVal sender As Object, _
ByVal e As System.EventArgs) _
Handles btnClear.Click

        If cmbResidents.Items.Count > 0 Then cmbResidents.SelectedIndex = 0
        If cmbPS.Items.Count > 0 Then cmbPS.SelectedIndex = 0
        cmbAccounts.Text = ""
        Me.txtDREF_C.Text = ""
        Me.txtDREF_PO.Text = ""
        cmbNaprav.SelectedIndex = 0

        cmbKVALP.Text = ""
        Me.tbNameV.Text = ""
        cmbKVALK.Text = ""
        Me.tbNameVK.Text = ""
        VK.ChkLstBoxUnSelectAll(Me.ChkListKODOP)
    End Sub

    Private Sub btnRun_Click( _
ByVal sender As System.Object, _
ByVal e As System.EventArgs) _
Handles btnRun.Click

        ' Disabling the button keeps a second click from starting another run while this one
        ' works.
        Me.btnRun.Enabled = False
        ' The path check runs before Check(); VB's And does not short-circuit, so both checks
        ' always run.
        Dim CheckPath As Boolean = CheckFilePath()
        If Check() And CheckPath Then
            Clear()
            If FillSelectionFormula() Then
                ExportDataToExcel()
                ' Forces a collection and waits for finalizers right after the export.
                GC.Collect()
                GC.WaitForPendingFinalizers()
            End If
            ' The path is saved whenever both checks pass, even if FillSelectionFormula failed;
            ' write errors are ignored so the button is still re-enabled.
            Try
                INIFILES.SetPrivateIni(Common.gAppName, "DB_VAL_OPER_EXCEL_PATH", Me.tbPathToDOC.Text.Trim, Common.gBCCASSETFileName)
            Catch ex As System.Exception
            End Try

        End If
        Me.btnRun.Enabled = True
    End Sub

End Class
