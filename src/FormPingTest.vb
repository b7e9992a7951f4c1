' Pings the host typed in FormRemoteStarter's target address combo box once per timer tick and
' shows each result with a pair of pictures, a message label and running success and failure
' counts. Load checks that an address was entered before starting the timer. Each Tick sends one
' ping, updates the matching counter and refreshes the display. The two counter fields carry
' totals across ticks for the life of the form instance. The close button stops the timer before
' closing the form.
Imports System.Net.NetworkInformation

Partial Public Class FormPingTest
    ''' <summary>
    ''' Totals of successful replies, and of failed replies plus exceptions, across all ticks;
    ''' nothing shown resets them.
    ''' </summary>
    Private PingSuccessCounter As Long = 0
    Private PingNgCounter As Long = 0

    ''' <summary>
    ''' Turns a ping status into a display message, partly in Japanese and partly in English;
    ''' UnrecognizedNextHeader and any value without its own Case return the enum's name.
    ''' </summary>
    Private Function PingDescription(ByVal PingCode As IPStatus) As String

        Select Case PingCode
            Case IPStatus.Unknown
                Return "不明なエラー"
            Case CType(11001, IPStatus)
                Return "バッファが小さすぎます"
            Case IPStatus.DestinationNetworkUnreachable
                Return "宛先ネットワークに到達できません"
            Case IPStatus.DestinationHostUnreachable
                Return "宛先ホストに到達できません"
            Case IPStatus.DestinationProtocolUnreachable
                Return "宛先プロトコルに到達できません"
            Case IPStatus.DestinationPortUnreachable
                Return "宛先ポートに到達できません"
            Case IPStatus.NoResources
                Return "リソースがありません"
            Case IPStatus.BadOption
                Return "オプションが正しくありません"
            Case IPStatus.HardwareError
                Return "ハードウェアエラーです"
            Case IPStatus.PacketTooBig
                Return "パケットが大きすぎます"
            Case IPStatus.TimedOut
                Return "要求がタイムアウトしました"
            Case CType(11011, IPStatus)
                Return "要求が正しくありません"
            Case IPStatus.BadRoute
                Return "無効なルートです"
            Case IPStatus.TtlExpired
                Return "転送中にTimeToLive有効期限が切れました"
            Case IPStatus.TtlReassemblyTimeExceeded
                Return "再構築中にTimeToLive有効期限が切れました"
            Case IPStatus.ParameterProblem
                Return "パラメータに問題があります"
            Case IPStatus.SourceQuench
                Return "発信元が抑制されています"
            Case CType(11017, IPStatus)
                Return "オプションが大きすぎます"
            Case IPStatus.BadDestination
                Return "宛先が正しくありません"
            Case CType(11032, IPStatus)
                Return "IPSEC のネゴシエート中です"
            Case IPStatus.DestinationUnreachable
                Return "Destination unreachable"
            Case IPStatus.TimeExceeded
                Return "Time exceeded"
            Case IPStatus.BadHeader
                Return "Bad header"
            Case IPStatus.UnrecognizedNextHeader
                Return PingCode.ToString
            Case IPStatus.IcmpError
                Return "ICMP error"
            Case IPStatus.DestinationScopeMismatch
                Return "Destination scope mismatch"
            Case CType(11050, IPStatus)
                Return "一般エラーです"
            Case Else
                Return PingCode.ToString
        End Select

    End Function

    ''' <summary>
    ''' The address is read again on every tick, so an edit in the combo box takes effect on the
    ''' next ping. Send is synchronous, so the UI waits up to the timeout on each tick.
    ''' </summary>
    Private Sub TimerPingTest_Tick(sender As System.Object, e As System.EventArgs) Handles TimerPingTest.Tick

        Dim target_hostname As String = String.Empty

        target_hostname = Trim(FormRemoteStarter.ComboBoxTargetAddress.Text)

        Try

            Using pingTest As New Ping()

                ' The timeout is 1000 ms. Some failures throw instead of returning a status and
                ' are handled by the Catch below.
                Dim reply As PingReply = pingTest.Send(target_hostname, 1000)

                ' Any status other than Success counts as a failure, and its description is shown
                ' under the failure message.
                If reply.Status <> IPStatus.Success Then

                    PingNgCounter += 1
                    PictureBoxPingSuccess.Visible = False
                    PictureBoxPingFailure.Visible = True
                    LabelResults.Text = "Pingテストに失敗しました。" & vbCrLf & PingDescription(reply.Status)

                Else

                    PingSuccessCounter += 1
                    PictureBoxPingSuccess.Visible = True
                    PictureBoxPingFailure.Visible = False
                    LabelResults.Text = "Pingテストに成功しました。"

                End If

            End Using

            GC.Collect()

        Catch ex As Exception

            ' An exception is counted and shown like a failed reply. The inner message is appended
            ' directly after the outer message, with no separator.
            PingNgCounter += 1
            PictureBoxPingSuccess.Visible = False
            PictureBoxPingFailure.Visible = True
            If ex.InnerException IsNot Nothing Then
                LabelResults.Text = ex.Message & ex.InnerException.Message
            Else
                LabelResults.Text = ex.Message
            End If

        End Try

        ' Runs after both the Try and Catch paths, so the counts shown always match the fields.
        LabelSuccess.Text = PingSuccessCounter.ToString
        LabelNg.Text = PingNgCounter.ToString

    End Sub

    Private Sub FormPingTest_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        LabelResults.Text = ""
        PictureBoxPingSuccess.Visible = False
        PictureBoxPingFailure.Visible = False
        ButtonClose.Enabled = True

        ' Same trimming as Tick. A blank or whitespace-only address closes the form with the timer
        ' left off, so no ping is ever sent.
        If RTrim(LTrim(FormRemoteStarter.ComboBoxTargetAddress.Text)) = String.Empty Then

            PictureBoxPingSuccess.Visible = False
            PictureBoxPingFailure.Visible = True
            LabelResults.Text = "接続先を指定してください。"
            TimerPingTest.Enabled = False
            Me.Close()
            Exit Sub

        End If

        TimerPingTest.Enabled = True

    End Sub

    Private Sub ButtonClose_Click(sender As System.Object, e As System.EventArgs) Handles ButtonClose.Click

        ' The timer is disabled before Close so that no further tick fires while the form is
        ' closing.
        TimerPingTest.Enabled = False
        Me.Close()

    End Sub
End Class
