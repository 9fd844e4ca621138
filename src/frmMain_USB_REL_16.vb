''' <summary>
''' Builds a form with two rows of eight numbered relay checkboxes, each row ending in a read-only
''' hex box, and mirrors the boxes to a relay board over COM1. On load it lays out and wires every
''' box, opens the port, then sends the starting state. Each checkbox change rebuilds both row bytes
''' and writes them together, so the port must be open before any handler can fire.
''' </summary>
Public Class frmMain_USB_REL_16
    Inherits Form
    Friend CheckBox1, CheckBox2, CheckBox3, CheckBox4, CheckBox5, CheckBox6, CheckBox7, CheckBox8, CheckBox9, CheckBox10, CheckBox11, CheckBox12, CheckBox13, CheckBox14, CheckBox15, CheckBox16 As New CheckBox
    Friend txtch1, txtch2 As New TextBox
    Private port As New IO.Ports.SerialPort("COM1")

    Private Sub frmMain_USB_REL_16_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "USB-REL-16"
        ClientSize = New Drawing.Size(410, 50)
        Dim rows = {myCheckBoxen1, myCheckBoxen2}
        For row = 0 To 1
            For i = 0 To 7
                rows(row)(i).Text = CStr(row * 8 + i + 1)
                rows(row)(i).SetBounds(i * 45, row * 25, 45, 25)
                AddHandler rows(row)(i).CheckedChanged, AddressOf SendRelays
                Controls.Add(rows(row)(i))
            Next
            myChannel(row).ReadOnly = True
            myChannel(row).SetBounds(365, row * 25, 40, 25)
            Controls.Add(myChannel(row))
        Next
        port.Open()
        ' Sends the state once at startup so the board and the hex boxes match the checkboxes
        ' before any click.
        SendRelays(Me, e)
    End Sub

    ''' <summary>
    ''' Shows each channel's byte, bit i for the channel's relay i+1, and writes both to the board.
    ''' </summary>
    Private Sub SendRelays(sender As Object, e As EventArgs)
        Dim rows = {myCheckBoxen1, myCheckBoxen2}
        Dim frame(1) As Byte
        For row = 0 To 1
            For i = 0 To 7
                ' Box i sets bit i, so ticking boxes 1 and 8 in a row gives 1 Or 128 = &H81.
                If rows(row)(i).Checked Then frame(row) = frame(row) Or 1 << i
            Next
            myChannel(row).Text = frame(row).ToString("X2")
        Next
        port.Write(frame, 0, 2)
    End Sub
End Class
