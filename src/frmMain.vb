''' <summary>
''' Drives the Windows messenger service through the system net command: each button starts net with
''' arguments built from the form's text boxes, and no state is kept between clicks.
''' </summary>
Public Class frmMain

    Private Sub btnSend_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs _
    ) Handles btnSend.Click
        ' Name and text are joined with single spaces, so bob and hi give send bob hi; Using only
        ' disposes the Process handle and does not wait for net.
        Using Process.Start("C:\WINDOWS\system32\net", "send " & txtName.Text & " " & txtInput.Text)
        End Using
        ' Clearing happens right after launch, whether or not the send succeeded.
        If chkClear.Checked Then
            txtInput.Text = ""
        End If
    End Sub

    Private Sub btnStartMessenger_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs _
    ) Handles btnStartMessenger.Click
        Using Process.Start("C:\WINDOWS\system32\net", "start messenger")
        End Using
    End Sub

    Private Sub btnStopMessenger_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs _
    ) Handles btnStopMessenger.Click
        Using Process.Start("C:\WINDOWS\system32\net", "stop messenger")
        End Using
    End Sub

    Private Sub btnTag_Click( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs _
    ) Handles btnTag.Click
        ' Sends the fixed word TAG to the same recipient, ignoring txtInput.
        Using Process.Start("C:\WINDOWS\system32\net", "send " & txtName.Text & " TAG")
        End Using
    End Sub

End Class
