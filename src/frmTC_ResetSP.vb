''' <summary>
''' Edits five standard pressure values in a dialog. The caller fills sp(1) to sp(5) before showing
''' the form, Load copies them into the text boxes, and OK parses them back into sp. The dialog
''' closes with OK only when all five parse.
''' </summary>
Public Class frmTC_ResetSP

    ''' <summary>
    ''' Declared with bound 5, so it has six elements, but index 0 is never read or written here.
    ''' </summary>
    Public sp(5) As Single

    Private Sub frmTC_ResetSP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtStandP1.Text = sp(1).ToString
        txtStandP2.Text = sp(2).ToString
        txtStandP3.Text = sp(3).ToString
        txtStandP4.Text = sp(4).ToString
        txtStandP5.Text = sp(5).ToString
    End Sub

    Private Sub btOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOK.Click
        Try
            If txtStandP1.Text = "" Or txtStandP2.Text = "" Or txtStandP3.Text = "" Or txtStandP4.Text = "" Or txtStandP5.Text = "" Then
                MsgBox("请完整输入标准压力值！", MsgBoxStyle.Exclamation, "警告")
                Return
            End If
            ' A parse failure throws to the Catch below, leaving any earlier elements already
            ' overwritten.
            sp(1) = Single.Parse(txtStandP1.Text)
            sp(2) = Single.Parse(txtStandP2.Text)
            sp(3) = Single.Parse(txtStandP3.Text)
            sp(4) = Single.Parse(txtStandP4.Text)
            sp(5) = Single.Parse(txtStandP5.Text)
            ' Setting DialogResult closes the modal dialog.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "警告")
        End Try
    End Sub
End Class
