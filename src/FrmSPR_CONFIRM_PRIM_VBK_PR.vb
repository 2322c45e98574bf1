''' <summary>
''' Dialog that splits a note string into a code part and a free-text part, shows a description for
''' each code, and rebuilds the string on close. The constructor stores the incoming value. Load
''' runs GetPrim to parse it into tbPRIM_PR and tbPRIM_VBK, and GetPrim calls Def_PR to fill the two
''' description boxes. FormClosing joins the boxes back into Prim, which the caller reads after the
''' form closes.
''' </summary>
Public Class FrmSPR_CONFIRM_PRIM_VBK_PR
    Private _Prim As String = ""

    Public Property Prim As String
        Get
            Return _Prim
        End Get
        Private Set(ByVal value As String)
            _Prim = value
        End Set
    End Property

    ''' <summary>
    ''' Only stores the value; parsing waits until Load, because GetPrim writes into the text boxes.
    ''' </summary>
    Sub New(ByVal Prim As String)
        InitializeComponent()
        Me._Prim = Prim
    End Sub

    Private Sub FrmSPR_CONFIRM_PRIM_VBK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetPrim()
        Common.SetLabelsBold(Me)
        tbPRIM_VBK.Focus()
        tbPR_DU.SelectionLength = 0
    End Sub

    Private Sub GetPrim()
        Dim Ind As Integer = -1
        If Me._Prim.Trim.Length > 0 Then
            Me._Prim = Me._Prim.Trim
            ' A full code pair that holds only "//" inside it goes whole into the code box, so it
            ' is not split at its own separator.
            If Me._Prim = "0//00" Or Me._Prim = "0//01" Or _
                Me._Prim = "1//00" Or Me._Prim = "1//01" Then
                Me.tbPRIM_PR.Text = Me._Prim
            Else
                ' The last "//" is used, so "1//01//abc" gives code "1//01" and text "abc".
                Ind = Me._Prim.LastIndexOf("//")
                If Ind < 0 Then
                    If Me._Prim = "0" Or Me._Prim = "1" Or _
                        Me._Prim = "00" Or Me._Prim = "01" Then
                        Me.tbPRIM_PR.Text = _Prim
                    Else
                        Me.tbPRIM_PR.Text = ""
                        Me.tbPRIM_VBK.Text = Me._Prim
                    End If
                Else
                    Me.tbPRIM_PR.Text = _Prim.Substring(0, Ind)
                    ' _Prim is already trimmed here, so the trimmed length equals the real length.
                    ' A trailing "//" gives empty text.
                    Me.tbPRIM_VBK.Text = _Prim.Substring(Ind + 2, _Prim.Trim.Length - Ind - 2)
                End If
            End If
        End If
        If Me.tbPRIM_PR.Text.Trim.Length > 0 Then Def_PR()
    End Sub

    Private Sub Def_PR()
        Me.tbPR_DU.Text = ""
        Me.tbPR1_DU.Text = ""
        Dim CA As String
        Dim CB As String
        ' A result of 0 means the string starts with "//", so it is not treated as a pair and
        ' falls to the single-code branch.
        If Me.tbPRIM_PR.Text.Trim.IndexOf("//") > 0 Then
            CA = Me.tbPRIM_PR.Text.Trim.Substring(0, 1)
            Select Case CA
                Case "0"
                    Me.tbPR_DU.Text = "0 - без особенностей"
                Case "1"
                    Me.tbPR_DU.Text = "1 - помещение товаров под таможенную процедуру свободной таможенной зоны или закрытие процедуры свободной таможенной зоны"
            End Select

            ' Takes at most two characters after the first "//". For "1//01" that is "01".
            CB = Me.tbPRIM_PR.Text.Trim.Substring(Me.tbPRIM_PR.Text.Trim.IndexOf("//") + 2, Math.Min(2, Me.tbPRIM_PR.Text.Trim.Length - Me.tbPRIM_PR.Text.Trim.IndexOf("//") - 2))

            Select Case CB
                Case "00"
                    Me.tbPR1_DU.Text = "00 – без завышения стоимости ввозимых на территорию РФ товаров относительно их рыночной стоимости"
                Case "01"
                    Me.tbPR1_DU.Text = "01 – завышение стоимости ввозимых на территорию РФ товаров относительно их рыночной стоимости"
            End Select

        Else
            ' A single code fills only the box for its own part and leaves the other box empty.
            Select Case Me.tbPRIM_PR.Text.Trim
                Case "0"
                    Me.tbPR_DU.Text = "0 - без особенностей"
                Case "1"
                    Me.tbPR_DU.Text = "1 - помещение товаров под таможенную процедуру свободной таможенной зоны или закрытие процедуры свободной таможенной зоны"
                Case "00"
                    Me.tbPR1_DU.Text = "00 – без завышения стоимости ввозимых на территорию РФ товаров относительно их рыночной стоимости"
                Case "01"
                    Me.tbPR1_DU.Text = "01 – завышение стоимости ввозимых на территорию РФ товаров относительно их рыночной стоимости"

            End Select
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub FrmSPR_CONFIRM_PRIM_VBK_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The separator is added only when both parts are non-empty. For example, "0//00" and "x"
        ' give "0//00//x", and "" and "x" give "x".
        Me.Prim = Me.tbPRIM_PR.Text.Trim & IIf(Me.tbPRIM_PR.Text.Trim.Length > 0 And Me.tbPRIM_VBK.Text.Trim.Length > 0, "//", "") & Me.tbPRIM_VBK.Text.Trim
    End Sub

    Private Sub BtnClrPrimVBK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClrPrimVBK.Click
        Me.tbPRIM_VBK.Text = ""
    End Sub

    Private Sub tbPR_DU_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPR_DU.GotFocus
        ' Clears the selection in the read-only description box when it gains focus; tbPR1_DU is
        ' handled the same way.
        Me.tbPR_DU.SelectionLength = 0
    End Sub

    Private Sub tbPR_DU_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPR_DU.TextChanged

    End Sub

    Private Sub tbPR1_DU_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPR1_DU.GotFocus
        Me.tbPR1_DU.SelectionLength = 0
    End Sub

    Private Sub tbPR1_DU_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPR1_DU.TextChanged

    End Sub

End Class
