' Main MDI window: on load it restores the saved size, position and maximised state, applies user
' rights to menu items and runs a database error check. MdiChildOrder keeps one entry per open
' child type in activation order. MdiChildActivate moves the active child's type to the tail and
' hooks its FormClosed once. MdiChildFormClosed drops the type, and GetActiveMDIFormType reads
' from the tail. OpenMDIForm reuses an open child of a type or creates one, and showing it
' triggers the activation bookkeeping.
Imports BCCAS.Data
Imports ELSANOR.MDI

Imports System.ComponentModel

Partial Public Class FrmMainNew
    Inherits System.Windows.Forms.Form

    Private Sub FrmMainNew_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        FFrmDebug = New FrmDebug()

        SelectBank(True)
        lbSqlConnection.Text = String.Format("Сервер: {0}     База данных: {1}", BCCAS.Current.Sql.Parameters.Server, BCCAS.Current.Sql.Parameters.DataBase)

        Me.Width = sStartWight
        Me.Height = sStartHeight
        Me.Top = s_Top
        Me.Left = s_Left

        If CInt(s_WinStatus) = 2 Then
            Me.WindowState = FormWindowState.Maximized
        End If

        ' Shrinks cmbUK's item height by the gap between the two combos' heights so cmbUK matches
        ' cmbResidents. For example, at 24 and 21 pixels the item height drops by 3.
        Me.cmbUK.ItemHeight = Me.cmbUK.ItemHeight - (cmbUK.Height - cmbResidents.Height)

        REFRESH_ACTION_MENU()

        ' The toolbar button shares the menu item's drop-down, so both list the same CSV load
        ' entries.
        btnCSVLoad.DropDown = mnuCSVLoad.DropDown

        If gUserPrOpenClose = False Then
            mnuMassCloseOpenEdit.Enabled = False
        End If

        ' Audit users keep read access but lose mass operations, branch loading and CSV loading
        ' from both the menu and the toolbar.
        If BCCAS.Current.User.IsAUDIT Then
            mnuAcceptUK.Enabled = False
            mnuMassClose.Enabled = False
            mnuLoadFromFilial.Enabled = False
            mnuMassPereof.Enabled = False
            mnuMassSetPrizFix.Enabled = False

            mnuCSVLoad.Enabled = False
            btnCSVLoad.Enabled = False
        End If

        CheckBCCASAppExists()

        TunerMenuItems()
        'УСТАНОВИТЬ ВОЗМОЖНОСТЬ ЧТЕНИЯ документов ---------------------
        VerificationOfRightsToReadDocuments()

        SetVK_INF_Interval(Common.VK_INF_IntervalCheckUpdate)
        ' Toggling Enabled around CheckErrorsInBD keeps the informer timer off while the error
        ' check runs.
        TimerVK_INFORMER.Enabled = False
        '-- проверка наличия ошибок заполенения базы---
        CheckErrorsInBD(False)
        TimerVK_INFORMER.Enabled = True

        ' A stored 0 (the default) means the notes for this main version were not yet shown. The
        ' flag is written at once, before the deferred dialog opens.
        If BCCAS.Current.Inifile.ReadInt("ReadWhatsNew_" & BCCAS.Current.Application.MainVersion, 0) = 0 Then
            ' BeginInvoke defers the dialog until Load has returned, so the main window is up
            ' before the modal dialog appears.
            BeginInvoke(Sub()
                            Using frmWN As FrmWhatsNew = New FrmWhatsNew
                                frmWN.ShowDialog()
                            End Using
                        End Sub)
            BCCAS.Current.Inifile.Write("ReadWhatsNew_" & BCCAS.Current.Application.MainVersion, 1)
        End If

    End Sub

    Private Sub FrmMainNew_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is always cancelled here, and VK_Exit takes over shutting the application down.
        e.Cancel = True
        VK_Exit()
    End Sub

    ''' <summary>
    ''' The open child of that list type; the result is Nothing when no match is found.
    ''' </summary>
    Public Function GetMDIForm(frmName As MDI.MDIForm) As Form
        ' Array.Find returns the first matching child, or Nothing when none matches.
        GetMDIForm = Array.Find(MdiChildren(), Function(f As Form) GetMDIFormType(f) = frmName)
    End Function

    ''' <summary>
    ''' Возвращает тип открытой дочерней MDI-формы, активность которой в данный момент выше всего
    ''' В противном случае вернет MDIForm.None
    ''' </summary>
    Public Function GetActiveMDIFormType(Optional skipSpr As Boolean = False) As MDIForm

        'Если нет открытых дочерних MDI-форм
        If MdiChildOrder.Count = 0 Then
            Return MDIForm.None
        End If

        'При поиске последней активной формы пропускать окна-справочники
        If skipSpr Then
            ' Reference-list windows are skipped so the search finds the latest working document
            ' window instead.
            Dim Sprav() As MDIForm = {MDIForm.Groups, MDIForm.Residents, MDIForm.InPart, MDIForm.InPartBanks, MDIForm.Scheta, MDIForm.ThirdParty, MDIForm.ZarubezhScheta, MDIForm.UpolnomR, MDIForm.UpolnomB, MDIForm.GraficFiles}
            ' Walks backwards from the most recently activated type.
            Dim formItem As LinkedListNode(Of MDIForm) = MdiChildOrder.Last
            While formItem IsNot Nothing AndAlso Sprav.Contains(formItem.Value)
                formItem = formItem.Previous
            End While
            ' If every open child is a reference list, the walk runs past the head and None is
            ' returned.
            Return If(formItem Is Nothing, MDI.MDIForm.None, formItem.Value)
        End If

        ' The tail is the most recently activated type. The list is non-empty here because of the
        ' check above.
        Return MdiChildOrder.Last.Value
    End Function

    ''' <summary>
    ''' State of the current row of a list for the toolbar: rows, position, and whether the row is
    ''' closed for editing (PR_CLOSE) or authorised (D_AUTHORISE), where the list has those columns.
    ''' </summary>
    Public Structure MDIRowStatus
        Public Count As Integer
        Public Index As Integer
        Public IsLOCK As Boolean
        Public IsAUTH As Boolean
        Public SupportsLOCK As Boolean
        Public SupportsAUTH As Boolean
    End Structure

    Public Function GetActiveMDIRowStatus(table As GridView) As MDIRowStatus
        Dim status As New MDIRowStatus
        status.Count = table.RowCount
        ' -1 means the grid has no current row.
        status.Index = If(table.CurrentRow Is Nothing, -1, table.CurrentRow.Index)
        status.SupportsLOCK = table.Columns.Contains("PR_CLOSE")
        status.SupportsAUTH = table.Columns.Contains("D_AUTHORISE")
        If table.CurrentRow IsNot Nothing Then
            ' A row counts as closed when PR_CLOSE holds any non-null value. Without the column,
            ' or without a current row, IsLOCK stays False, and IsAUTH behaves the same way.
            status.IsLOCK = status.SupportsLOCK AndAlso Not IsDBNull(table.CurrentRow.Cells("PR_CLOSE").Value)
            status.IsAUTH = status.SupportsAUTH AndAlso Not IsDBNull(table.CurrentRow.Cells("D_AUTHORISE").Value)
        End If
        Return status
    End Function

    Public Function IsMdiFormOpen(type As MDIForm) As Boolean
        Return MdiChildren.Any(Function(frm As Form) GetMDIFormType(frm) = type)
    End Function

    Public Sub OpenMDIForm(frmType As MDIForm)

        ' An already open child of the requested type is reused, so each type has at most one
        ' window.
        Dim oFrm As Form = MdiChildren.FirstOrDefault(Function(frm As Form) GetMDIFormType(frm) = frmType)

        If (oFrm Is Nothing) Then
            Select Case frmType
                Case MDIForm.UpolnomB
                    oFrm = New FrmMDI_UPOLNOM_B()
                Case MDIForm.Groups
                    oFrm = New FrmMDI_GROUPS()
                Case MDIForm.Residents
                    oFrm = New FrmMDI_RESIDENTS()
                Case MDIForm.UpolnomR
                    oFrm = New FrmMDI_UPOLNOM_R()
                Case MDIForm.Scheta
                    oFrm = New FrmMDI_SCHET()
                Case MDIForm.InPart
                    oFrm = New FrmMDI_IN_PART()
                Case MDIForm.InPartBanks
                    oFrm = New FrmMDI_IN_PART_BANKS()
                Case MDIForm.ThirdParty
                    oFrm = New FrmMDI_THIRD_PARTY()
                Case MDIForm.Dogovor
                    oFrm = New FrmMDI_DOGOVOR()
                Case MDIForm.UK
                    oFrm = New FrmMDI_UK()
                Case MDIForm.Oplata
                    oFrm = New FrmMDI_OPLATA()
                Case MDIForm.VO
                    oFrm = New FrmMDI_VO()
                Case MDIForm.SVO
                    oFrm = New FrmMDI_SVO()
                Case MDIForm.PD
                    oFrm = New FrmMDI_PD()
                Case MDIForm.SPD
                    oFrm = New FrmMDI_SPD()
                Case MDIForm.GraficFiles
                    oFrm = New FrmMDI_GRAFIC_FILES()
                Case MDIForm.ZarubezhScheta
                    ' The foreign accounts list is a dialog (no IMDI list window), shown as its
                    ' menu item shows it.
                    Dim ZarSchet As New FrmZARUBEZH_SCHET
                    ZarSchet.ShowDialog()
                    Exit Sub
            End Select
            ' Only newly created forms need a parent, because reused ones are already children of
            ' this window.
            oFrm.MdiParent = Me
        End If

        ' Show and Activate bring the window to the front. Activation raises MdiChildActivate,
        ' which moves its type to the tail of MdiChildOrder.
        oFrm.Show()
        oFrm.Activate()

    End Sub

    Private Sub MdiChildFormClosed(sender As Object, e As FormClosedEventArgs)

        Dim frm As Form = DirectCast(sender, Form)
        ' The handler is attached once per type on first activation, so it is detached here to
        ' avoid a stale reference.
        RemoveHandler frm.FormClosed, AddressOf MdiChildFormClosed

        ' Only one entry per type exists, so this removes the closed window's whole record.
        MdiChildOrder.Remove(GetMDIFormType(frm))
    End Sub

    Public Sub FrmMainNew_MdiChildActivate(sender As System.Object, e As System.EventArgs) Handles Me.MdiChildActivate

        VK.FFrmMain.FFrmDebug.AddText("MDI: CHILD ACTIVATE (" & If(Me.ActiveMdiChild IsNot Nothing, Me.ActiveMdiChild.Name, " ") & ")")

        If Me.ActiveMdiChild Is Nothing Then
            REFRESH_ACTION_MENU()
            Exit Sub
        End If

        Dim type As MDIForm = GetMDIFormType(Me.ActiveMdiChild)

        ' A first activation appends the type and hooks FormClosed, while later ones move it to
        ' the tail. For example, order Groups, Residents becomes Residents, Groups when Groups is
        ' activated.
        If Not MdiChildOrder.Contains(type) Then
            MdiChildOrder.AddLast(type)
            AddHandler Me.ActiveMdiChild.FormClosed, AddressOf MdiChildFormClosed
        Else
            MdiChildOrder.Remove(type)
            MdiChildOrder.AddLast(type)
        End If

        ' While the graphic files list is open, it is refreshed for the current row description
        ' each time any child is activated.
        If (VK.FFrmMain.IsMdiFormOpen(MDIForm.GraficFiles)) AndAlso (MdiChildOrder.Contains(MDIForm.GraficFiles)) Then
            FrmMDI_GRAFIC_FILES.RefreshGraficFiles(RowSelect.Description, Nothing, False) 'вывод списка файлов в виде гиперссылок
        End If

        ' The action menu is refreshed after the order is updated so it reflects the newly active
        ' child.
        REFRESH_ACTION_MENU()

    End Sub

End Class
