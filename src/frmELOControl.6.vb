' Builds ten random orderings of 1 to the number typed in txtTop, adds them to OutputRes and
' counts in ArrRes how often each value lands in the first two places. A second button appends
' those counts, shows them, adds everything to RandOutput and resets. A third copies RandOutput to
' the clipboard and empties it.
Partial Public Class frmELOControl
    Inherits System.Windows.Forms.Form

    Private Sub cmdRandom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRandom.Click

        Dim TempRes As String = ""

        ' Val gives 0 for empty or non-numeric text, so every row comes out empty.
        TopNum = CShort(Val(txtTop.Text))

        For i As Short = 1 To 10
            For j As Short = 1 To TopNum
                Dim OutVal As Integer
                Do
                    OutVal = GetRandomNumber(1, TopNum)
                Loop While InStr("-" & TempRes & "-", "-" & Format(OutVal, "00") & "-") <> 0
                TempRes &= Format(OutVal, "00") & IIf(j < TopNum, "-", "")
                ' Only the first two picks of each row are counted.
                If j < 3 Then
                    ArrRes(OutVal) += 1
                End If
            Next
            OutputRes += TempRes & vbCrLf
            TempRes = ""
        Next
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        For LL As Integer = 1 To TopNum
            OutputRes += CStr(LL) & "/" & CStr(ArrRes(LL)) & vbCrLf
        Next

        RandOutput += vbCrLf & OutputRes
        RC = MsgBox(OutputRes, MsgBoxStyle.OkOnly, GameName)

        ' Clearing both lets the next batch start a fresh tally.
        OutputRes = ""
        Array.Clear(ArrRes, 0, ArrRes.Length)
    End Sub

    Private Sub txtTop_TextChanged(sender As Object, e As EventArgs) Handles txtTop.TextChanged
        cmdRandom.Text = "Random 1 to " & txtTop.Text
    End Sub

    Private Sub Button4_Click_1(sender As Object, e As EventArgs) Handles Button4.Click
        Clipboard.Clear()
        Clipboard.SetText(RandOutput)
        RandOutput = ""
    End Sub

    Private Sub btnCreate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCreate.Click

        CreateSubmission()

    End Sub

End Class
