''' <summary>
''' Drives the transmit side of the main window with no device attached. Setting device type,
''' address and data must fill the telegram, the checksum and the bit boxes; clicking bit boxes must
''' set the numbers back; and a key typed into the type list must be marked handled.
''' </summary>
Public Class ComposeTests

    <Fact>
    Public Sub TelegramIsComposedFromDeviceAddressAndData()
        Using bench As New Bench(withDevice:=False)
            Dim form As FrmAlmeDex = bench.Form
            form.CbxTxDeviceType.Text = "S"
            form.NudTxAddress.Value = 5
            form.NudTxData.Value = 3
            Assert.Equal("04-45-83-C2", form.TxtTxTelegram.Text)
            Assert.Equal("C2", form.TxtTxChecksum.Text)
            ' Address 5 is binary 101, so bits 0 and 2 are checked; data 3 is binary 11, so bits 0
            ' and 1 are.
            Assert.Equal({True, False, True, False, False, False}, {form.CbxTxAddressBit0, form.CbxTxAddressBit1, form.CbxTxAddressBit2, form.CbxTxAddressBit3, form.CbxTxAddressBit4, form.CbxTxAddressBit5}.Select(Function(cbx) cbx.Checked))
            Assert.Equal({True, True, False, False, False, False}, {form.CbxTxDataBit0, form.CbxTxDataBit1, form.CbxTxDataBit2, form.CbxTxDataBit3, form.CbxTxDataBit4, form.CbxTxDataBit5}.Select(Function(cbx) cbx.Checked))
        End Using
    End Sub

    <Fact>
    Public Sub ClickedBitsSetTheNumbersAndTheTelegram()
        Using bench As New Bench(withDevice:=False)
            Dim form As FrmAlmeDex = bench.Form
            form.CbxTxDeviceType.Text = "S"
            ' Check boxes offer no PerformClick, so Bench.Click raises OnClick, which toggles the
            ' box as a user's click would.
            Bench.Click(form.CbxTxAddressBit0)
            Assert.Equal(1D, form.NudTxAddress.Value)
            Assert.Equal("04-41-80-C5", form.TxtTxTelegram.Text)
            Bench.Click(form.CbxTxAddressBit2)
            Assert.Equal(5D, form.NudTxAddress.Value)
            Assert.Equal("04-45-80-C1", form.TxtTxTelegram.Text)
            Bench.Click(form.CbxTxDataBit0)
            Bench.Click(form.CbxTxDataBit1)
            ' Data bits 0, 1 and 0 again give 1, then 3, then 2, so clearing a bit is traced as
            ' well as setting one.
            Bench.Click(form.CbxTxDataBit0)
            Assert.Equal(2D, form.NudTxData.Value)
            Assert.Equal("04-45-82-C3", form.TxtTxTelegram.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Mono's ComboBox picks the typed item before it raises KeyPress, so only the handled flag is
    ''' asked here; on Windows that flag keeps the key from the list.
    ''' </summary>
    <Fact>
    Public Sub KeyTypedInTheDeviceTypeListIsHandled()
        Using bench As New Bench(withDevice:=False)
            Dim form As FrmAlmeDex = bench.Form
            Dim key As New KeyPressEventArgs("S"c)
            ' OnKeyPress is protected, so it is reached by reflection on the combo box.
            GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.CbxTxDeviceType, {key})
            Assert.True(key.Handled)
        End Using
    End Sub

End Class
