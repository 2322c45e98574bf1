' Exposes the SVO MDI form's kind, grid and context menus through IMDI, and reloads its SVO grid
' from a stored procedure whose optional parameters follow the Filter flags. RefreshSVO does
' nothing unless the SVO window is open; it then queries, rebinds GridSVO by SPR_ID, decides
' whether the requested VO row still applies, calls RefreshVO and retitles the window.
Imports System.ComponentModel

Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Types

Imports MDI

Partial Public Class FrmMDI_SVO
  Inherits System.Windows.Forms.Form
  Implements IMDI

#Region "SVO"
#End Region

  Public ReadOnly Property MDIType As MDIForm Implements IMDI.MDIType
    Get
      Return MDIForm.SVO
    End Get
  End Property

  Public ReadOnly Property Table As GridView Implements IMDI.Table
    Get
      Return GridSVO
    End Get
  End Property

  Public ReadOnly Property FilterMenu As ContextMenuStrip Implements IMDI.FilterMenu
    Get
      Return SVOContextMenuFilter
    End Get
  End Property

  Public ReadOnly Property AddMenu As ContextMenuStrip
    Get
      Return SVOContextMenuAdd
    End Get
  End Property

  Sub RefreshSVO(type As RowSelect, Optional sprID As Integer? = Nothing, Optional voID As Integer? = Nothing)
    If Not FFrmMain.IsMdiFormOpen(MDIForm.SVO) Then
      Return
    End If
    Dim dt As Date = Date.Now

    Dim FrmSVO As GridView = CType(FFrmMain.GetMDIForm(MDIForm.SVO), FrmMDI_SVO).GridSVO
    Dim GridVO As GridView = CType(FFrmMain.GetMDIForm(MDIForm.SVO), FrmMDI_SVO).GridVO
    ' Remembers the selected SPR_ID before reloading, or -1 for an empty grid, so a Prev refresh
    ' can tell whether the selection moved.
    Dim prevSPR_ID As Integer = If(FrmSVO.RowCount > 0, CInt(FrmSVO.CurrentRow.Cells("SPR_ID").Value), -1)

    Dim cmd As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_VAL_OPR_SELECT_SVO", CommandType.StoredProcedure)
    cmd.Parameters.AddWithValue("@BANK_ID", Bank.ID)
    cmd.Parameters.AddWithValue("@RESIDENT_ID", CurrentID.RESIDENT_ID)
    If Filter <> FilterSVO.None Then
      If Filter.HasFlag(FilterSVO.CurrentUK) Then
        cmd.Parameters.AddWithValue("@PS_ID", CurrentID.PS_ID)
      End If
      ' Only one @PRIZ_138 value is ever sent: I_181 takes priority over I_138, which takes
      ' priority over I_117.
      If Filter.HasFlag(FilterSVO.I_181) Then
        cmd.Parameters.AddWithValue("@PRIZ_138", "2")
      ElseIf Filter.HasFlag(FilterSVO.I_138) Then
        cmd.Parameters.AddWithValue("@PRIZ_138", "1")
      ElseIf Filter.HasFlag(FilterSVO.I_117) Then
        cmd.Parameters.AddWithValue("@PRIZ_138", "0")
      End If
      If Filter.HasFlag(FilterSVO.KOR) Then
        cmd.Parameters.AddWithValue("@FLAG_KOR", 1)
      End If
      If Filter.HasFlag(FilterSVO.NoAuthorise) Then
        cmd.Parameters.AddWithValue("@FLAG_NO_AUTHORISE", 1)
      End If
    End If
    Dim qinf As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd)
    ' On failure the grids and title keep their previous state.
    If qinf.Status <> Security.ExecuteCommandStatus.OK Then
      Message.Error("Ошибка чтения информации СВО.", qinf.Error, "СВО")
      Exit Sub
    End If

    FrmSVO.UpdateDataSource(qinf.DT, type, If(sprID Is Nothing, Nothing, New PrimaryKey From {{"SPR_ID", sprID}}), UpdateSettings.DatasourceKeyFixed)

    Dim newSPR_ID As Integer = If(FrmSVO.RowCount > 0, CInt(FrmSVO.CurrentRow.Cells("SPR_ID").Value), -1)
    ' Example: Current with sprID=5 landing on SPR_ID 7 makes changeVO True, as does a Prev
    ' refresh whose selection moved; without a voID it is False. When True, voID is dropped so
    ' RefreshVO is not asked for a row of another SPR.
    Dim changeSPR As Boolean? = If(sprID Is Nothing, Nothing, newSPR_ID <> sprID)
    Dim changeVO As Boolean? = If(type = RowSelect.Current, changeSPR, False)
    changeVO = If(type = RowSelect.Prev And prevSPR_ID <> newSPR_ID, True, changeVO)
    changeVO = If(voID IsNot Nothing, changeVO, False)
    If changeVO = True Then
      voID = Nothing
    End If

    RefreshVO(type, voID)

    FFrmMain.GetMDIForm(MDIForm.SVO).Text = GetFormName()
    FFrmMain.FFrmDebug.AddText("MDI: СВО (RESIDENT_ID=" & cmd.Parameters("@RESIDENT_ID").Value & ")")
  End Sub

End Class
