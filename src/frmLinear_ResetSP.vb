''' <summary>
''' Lets the user edit up to 15 numbered values. The caller sets bPoint and fills fSp at indices 1
''' to bPoint before showing the form. On load, each value goes into its matching text box txtN, and
''' rows after bPoint are hidden. OK parses the boxes back into fSp and closes the form with
''' DialogResult OK.
''' </summary>
Public Class frmLinear_ResetSP

    Public bPoint As Byte

    Public fSp(15) As Single

    Private Sub frmLinear_ResetSP_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        For i As Byte = 1 To bPoint
            For Each ctl As Control In Me.Panel1.Controls
                If ctl.Name = "txt" & i.ToString() Then
                    ctl.Text = fSp(i).ToString()
                End If
            Next
        Next

        HidePoint(bPoint)
    End Sub

    Private Sub HidePoint(ByVal point As Byte)
        ' With all 15 rows in use, nothing is hidden and the form keeps its designed size.
        If point = 15 Then Return

        For Each ctl As Control In Me.Panel1.Controls
            Dim i As Byte
            For i = point + 1 To 15
                Dim lbname As String = "lbIndx" + i.ToString()
                Dim txtname As String = "txt" + i.ToString
                Dim unitname As String = "lbU" + i.ToString()
                If ctl.Name = lbname Then
                    ctl.Visible = False
                End If
                If ctl.Name = txtname Then
                    ctl.Visible = False
                End If
                If ctl.Name = unitname Then
                    ctl.Visible = False
                End If
            Next
        Next
        ' Each hidden row removes one text-box height: bPoint 10 hides 5 rows, raising OK and
        ' shrinking the form by 5 × txt1.Height.
        btOK.Top = btOK.Top - (15 - bPoint) * txt1.Height
        Me.Height = Me.Height - (15 - bPoint) * txt1.Height
    End Sub

    Private Sub btOK_Click(sender As System.Object, e As System.EventArgs) Handles btOK.Click
        Try
            For i As Byte = 1 To bPoint
                For Each ctl As Control In Me.Panel1.Controls
                    If ctl.Name = "txt" & i.ToString() Then
                        ' Empty or non-numeric text throws, and boxes already parsed stay stored
                        ' in fSp.
                        fSp(i) = Single.Parse(ctl.Text)
                    End If
                Next
            Next

            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            ' After this warning the dialog stays open for correction.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "警告")
        End Try
    End Sub

End Class
