''' <summary>
''' Edits the code text and web icon address of the twelve intensity levels that the SeaBreeze
''' output prints. OK stores and saves them; Cancel changes nothing.
''' </summary>
Public Class FMMCodesEdit
    Private m_strLevels() As String = {"I", "II", "III", "IV", "V", "VI", "VII", "VIII", "IX", "X", "XI", "XII"}

    Private Sub FMMCodesEdit_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Row n - 1 holds level n, with My.Settings.MMnnCode and My.Settings.WebIconnn.
        For i As Integer = 1 To 12
            dgvCodes.Rows.Add(m_strLevels(i - 1), My.Settings("MM" & Format(i, "00") & "Code"), My.Settings("WebIcon" & Format(i, "00")))
        Next
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
        dgvCodes.EndEdit()
        For i As Integer = 1 To 12
            My.Settings("MM" & Format(i, "00") & "Code") = CStr(dgvCodes.Rows(i - 1).Cells(1).Value)
            My.Settings("WebIcon" & Format(i, "00")) = CStr(dgvCodes.Rows(i - 1).Cells(2).Value)
        Next
        My.Settings.Save()

        Me.Close()
    End Sub
End Class
