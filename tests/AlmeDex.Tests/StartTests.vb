''' <summary>
''' Checks the main window once its Load has run: the title, the blank icon, the device type list
''' with AW chosen, zero address and data, a deactivated port and the telegram these defaults give.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainWindowOpensWithItsLoadRun()
        Using bench As New Bench(withDevice:=False)
            Dim form As FrmAlmeDex = bench.Form
            Assert.EndsWith(" Serial tester", form.Text)
            Assert.Equal(0, form.Icon.ToBitmap().GetPixel(8, 8).A) ' the blank placeholder, not the default icon
            Assert.Equal({"AW", "IO", "S"}, form.CbxTxDeviceType.Items.Cast(Of String)())
            Assert.Equal("AW", form.CbxTxDeviceType.Text)
            Assert.Equal(0D, form.NudTxAddress.Value)
            Assert.Equal(0D, form.NudTxData.Value)
            Assert.Equal("DEACTIVATED", form.TspBtnSerialPortState.Text)
            Assert.Equal("02-40-80-C2", form.TxtTxTelegram.Text)
            Assert.Equal("C2", form.TxtTxChecksum.Text)
        End Using
    End Sub

End Class
