Imports System.IO

Public Class SerialPortTests

    <Fact>
    Public Sub PortListAndActivation()
        Using bench As New Bench()
            ' An ordinary file and a symbolic link to a path that does not exist join COM1 in the
            ' folder, so two of the three listed names must fail to activate.
            File.WriteAllText(Path.Combine(bench.Ports, "ttyS0"), "")
            Diagnostics.Process.Start("ln", $"-s {bench.Folder}/missing {bench.Ports}/COM9").WaitForExit()
            ' The dangling link is still named by the folder listing, so three entries are awaited
            ' while Pump lets the window pick them up.
            Assert.True(Bench.Pump(Function() bench.Form.TspCbxSerialPortName.Items.Count = 3))
            Dim form As FrmAlmeDex = bench.Form

            bench.Activate()
            Assert.Equal(Color.LightGreen, form.TspBtnSerialPortState.BackColor)
            form.TspBtnSerialPortState.PerformClick()
            Assert.Equal("DEACTIVATED", form.TspBtnSerialPortState.Text)
            Assert.Equal(Color.Pink, form.TspBtnSerialPortState.BackColor)

            bench.Choose("ttyS0")
            form.TspBtnSerialPortState.PerformClick()
            bench.Choose("COM9")
            form.TspBtnSerialPortState.PerformClick()
            ' The messages come in the order of the attempts, each read and closed by the bench's
            ' timer, and neither attempt leaves the port activated.
            Assert.Equal({"Incorrect serial port name !", "Error activating serial port"}, bench.Messages)
            Assert.Equal("DEACTIVATED", form.TspBtnSerialPortState.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TransmitSendsTheTelegramAndLogsIt()
        Using bench As New Bench()
            Dim form As FrmAlmeDex = bench.Form
            form.CbxTxDeviceType.Text = "S"
            form.NudTxAddress.Value = 5
            form.NudTxData.Value = 3
            form.BtnTxTransmit.PerformClick()
            ' Half a second gives stray bytes time to arrive before checking that a deactivated
            ' port sends and logs nothing.
            Bench.Pump(Function() False, 0.5)
            Assert.Empty(bench.ReceivedBytes())
            Assert.Equal(0, form.DgvAlmeDex.Rows.Count)

            bench.Activate()
            form.BtnTxTransmit.PerformClick()
            Bench.Pump(Function() bench.ReceivedBytes().Length = 4)
            Assert.Equal(New Byte() {&H4, &H45, &H83, &HC2}, bench.ReceivedBytes())
            ' After activation the same four bytes reach the device end, and the newest row holds
            ' direction, telegram, type with address, and data.
            Assert.Equal({"TX", "04-45-83-C2", "S (5)", "3"}, TopRow(form))

            form.Close()
            ' Closing the window must close the port too.
            Assert.False(form.SerialPort.IsOpen)
        End Using
    End Sub

    <Fact>
    Public Sub ReceivedTelegramsAreLoggedAndDecoded()
        Using bench As New Bench()
            Dim form As FrmAlmeDex = bench.Form
            bench.Activate()
            form.TspBtnSerialPortState.PerformClick()
            bench.Send(&H24, &H45, &H83, &HE2)
            ' The port's reader drops bytes that come while it is closed, so nothing may be logged
            ' within half a second.
            Assert.False(Bench.Pump(Function() form.DgvAlmeDex.Rows.Count > 0, 0.5))
            ' Opening the same entry again takes up the earlier reader, so the dropped telegram is
            ' not replayed and the next send makes the only row.
            bench.Activate()

            bench.Send(&H24, &H45, &H83, &HE2)
            Assert.True(Bench.Pump(Function() form.DgvAlmeDex.Rows.Count = 1))
            Assert.Equal({"RX", "24-45-83-E2", "S (5)", "3"}, TopRow(form))
            Assert.Equal(Color.LightGreen, form.DgvAlmeDex.Rows(0).Cells(0).Style.BackColor)
            Assert.Equal("RX (telegram from Device to PC)", form.GbxRx.Text)
            Assert.Equal({"S", "5", "3", "1"}, {form.TxtDeviceType.Text, form.TxtRxDeviceAddress.Text, form.TxtRxData.Text, form.TxtRxSubAddress.Text})
            Assert.Equal(Color.LightGreen, form.TxtRxChecksum.BackColor)

            bench.Send(&H6, &H4A, &H87, &HC0)
            Assert.True(Bench.Pump(Function() form.DgvAlmeDex.Rows.Count = 2))
            Assert.Equal({"RX", "06-4A-87-C0", "IO (10)", "7"}, TopRow(form))
            ' This telegram's row is pink with a tooltip, and so are the checksum and address
            ' boxes, where the first telegram's row was green.
            Assert.Equal(Color.Pink, form.DgvAlmeDex.Rows(0).Cells(0).Style.BackColor)
            Assert.Equal("Telegram from PC, not captured by a device !", form.DgvAlmeDex.Rows(0).Cells(0).ToolTipText)
            Assert.Equal("RX (telegram from PC, not captured by a device !)", form.GbxRx.Text)
            Assert.Equal({"IO", "10", "7", "C0"}, {form.TxtDeviceType.Text, form.TxtRxDeviceAddress.Text, form.TxtRxData.Text, form.TxtRxChecksum.Text})
            Assert.Equal({True, True, True, False, False, False}, {form.CbxRxDataBit0, form.CbxRxDataBit1, form.CbxRxDataBit2, form.CbxRxDataBit3, form.CbxRxDataBit4, form.CbxRxDataBit5}.Select(Function(cbx) cbx.Checked))
            Assert.Equal(Color.Pink, form.TxtRxChecksum.BackColor)
            Assert.Equal(Color.Pink, form.TxtRxDeviceAddress.BackColor)

            ' Split over two writes and out of order: each byte is placed by its top two bits.
            bench.Send(&H83, &H24)
            ' With only 83 and 24 in, no row may appear; once 45 and E2 follow, the row reads
            ' 24-45-83-E2, ordered by each byte's top two bits and not by arrival.
            Assert.False(Bench.Pump(Function() form.DgvAlmeDex.Rows.Count = 3, 0.5))
            bench.Send(&H45, &HE2)
            Assert.True(Bench.Pump(Function() form.DgvAlmeDex.Rows.Count = 3))
            Assert.Equal({"RX", "24-45-83-E2", "S (5)", "3"}, TopRow(form))

            form.BtnClearTelegramList.PerformClick()
            Assert.Equal(0, form.DgvAlmeDex.Rows.Count)
            Assert.Equal("RX", form.GbxRx.Text)
            Assert.Equal({"", "", "", "", ""}, {form.TxtRxDeviceAddress.Text, form.TxtRxData.Text, form.TxtRxSubAddress.Text, form.TxtRxChecksum.Text, form.TxtRxTelegram.Text})
            Assert.Equal(SystemColors.Control, form.TxtRxChecksum.BackColor)
            Assert.All({form.CbxRxDataBit0, form.CbxRxDataBit1, form.CbxRxDataBit2}, Sub(cbx) Assert.False(cbx.Checked))

            ' Deactivated while telegrams are on their way to the window: the click returns (a
            ' watchdog interrupts it after 5 s) and each telegram is still logged as it came.
            bench.Send(&H24, &H45, &H83, &HE2, &H6, &H4A, &H87, &HC0)
            ' The pause lets the port's reader take in both telegrams and raise DataReceived
            ' before the click deactivates.
            Threading.Thread.Sleep(500)
            Dim window As Threading.Thread = Threading.Thread.CurrentThread
            Dim hang As Exception
            ' Close waits on the lock held while a DataReceived handler runs; if that handler
            ' waited on this thread, the click would block, and the interrupt turns that into an
            ' exception in hang.
            Using watchdog As New Threading.Timer(Sub(state) window.Interrupt(), Nothing, 5000, Threading.Timeout.Infinite)
                hang = Record.Exception(Sub() form.TspBtnSerialPortState.PerformClick())
            End Using
            Assert.True(Bench.Pump(Function() form.DgvAlmeDex.Rows.Count = 2))
            Assert.Null(hang)
            ' Rows are added at the top, so the later telegram comes first.
            Assert.Equal({"06-4A-87-C0", "24-45-83-E2"}, form.DgvAlmeDex.Rows.Cast(Of DataGridViewRow)().Select(Function(row) CStr(row.Cells(1).Value)))
            Assert.Equal("DEACTIVATED", form.TspBtnSerialPortState.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LostPortIsReportedAndDeactivated()
        Using bench As New Bench()
            bench.Activate()
            bench.EndDevice()
            ' Killing socat removes its links; the form must report the loss through one message
            ' box, show DEACTIVATED and leave the port closed.
            Assert.True(Bench.Pump(Function() bench.Messages.Count > 0))
            Assert.Equal({"Serial connection is lost."}, bench.Messages)
            Assert.Equal("DEACTIVATED", bench.Form.TspBtnSerialPortState.Text)
            Assert.False(bench.Form.SerialPort.IsOpen)
        End Using
    End Sub

    Private Shared Function TopRow(form As FrmAlmeDex) As String()
        ' The first four cells of the newest row, as the asserts compare them.
        Return form.DgvAlmeDex.Rows(0).Cells.Cast(Of DataGridViewCell)().Take(4).Select(Function(cell) CStr(cell.Value)).ToArray()
    End Function

End Class
