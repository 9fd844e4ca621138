''' <summary>
''' Starts a stub relay board and waits for it to create COM1. It then toggles four checkboxes and
''' checks that each change produces one two-byte frame and that the hex boxes show the final state.
''' </summary>
Public Class RelayTest
    <Fact>
    Public Sub CheckingABoxSwitchesItsRelay()
        IO.File.Delete("COM1")
        Dim board = Process.Start(New ProcessStartInfo(IO.Path.GetFullPath("../../../../stubs/relay-board")) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Do Until IO.File.Exists("COM1")
            Threading.Thread.Sleep(50)
        Loop
        Try
            RalvaLin.My.Forms.frmMain_USB_REL_16.Show()
            Dim frames = {board.StandardOutput.ReadLine()}.ToList()
            ' Unchecking box 1 last turns 81 into 80, which shows that bits clear as well as set.
            For Each relay In {RalvaLin.myCheckBoxen1(0), RalvaLin.myCheckBoxen2(3), RalvaLin.myCheckBoxen1(7), RalvaLin.myCheckBoxen1(0)}
                relay.Checked = Not relay.Checked
                frames.Add(board.StandardOutput.ReadLine())
            Next
            Assert.Equal({" 00 00", " 01 00", " 01 08", " 81 08", " 80 08"}, frames)
            Assert.Equal({"80", "08"}, RalvaLin.myChannel.Select(Function(box) box.Text))
        Finally
            board.Kill()
        End Try
    End Sub
End Class
