Public Class PingTests
    Inherits ProgramTest

    ''' <summary>
    ''' Pings the host from the ping dialog until a count rises and returns what the dialog
    ''' showed then: the two counts, which picture was visible, and the result text.
    ''' </summary>
    Private Function Ping(host As String) As String
        Dim form = Start()
        form.ComboBoxTargetAddress.Text = host
        Dim seen As String = "no dialog"
        Assert.Empty(Click(form.ButtonPing, Function(dialog)
                                                seen = dialog.LabelSuccess.Text & "/" & dialog.LabelNg.Text & " " &
                                                       If(dialog.PictureBoxPingSuccess.Visible, "success", "") &
                                                       If(dialog.PictureBoxPingFailure.Visible, "failure", "") & " " &
                                                       dialog.LabelResults.Text
                                                Return dialog.LabelSuccess.Text <> "0" OrElse dialog.LabelNg.Text <> "0"
                                            End Function))
        Return seen
    End Function

    <Fact>
    Public Sub PingToThisMachineSucceeds()
        Assert.Equal("1/0 success Pingテストに成功しました。", Ping("127.0.0.1"))
    End Sub

    <Fact>
    Public Sub EmptyHostClosesTheDialogWithoutPinging()
        Assert.Equal("no dialog", Ping(""))
    End Sub

    <Fact>
    Public Sub UnknownHostCountsAsFailure()
        Dim seen = Ping("no-such-host.invalid")
        Assert.StartsWith("0/1 failure ", seen)
        Assert.True(seen.Length > "0/1 failure ".Length, seen)
    End Sub
End Class
