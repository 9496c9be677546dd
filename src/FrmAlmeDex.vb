Imports System.ComponentModel
Imports System.IO.Ports

Public Class FrmAlmeDex

#Region "Private Fields"

    Private serialPortActivated As Boolean = False
    Private ReadOnly cbxTxAddressBits As New List(Of CheckBox)
    Private ReadOnly cbxTxDataBits As New List(Of CheckBox)
    Private ReadOnly cbxRxBits As New List(Of CheckBox)
    Private ReadOnly TxTelegram(3) As Byte
    Private ReadOnly RxTelegram(3) As Byte

#End Region

#Region "Private Methods"

#Region "Event Handlers"

    ''' <summary>
    ''' Handles the Load event of the FrmAlmeDex control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
    Private Sub FrmAlmeDex_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Icon = My.Resources.AlmeDex

        'Get com port names
        TmrFindSerialPortNames.Enabled = True
        TmrFindSerialPortNames.Start()

        'Serial port info in menu strip
        TspBtnSerialPortState.Text = "DEACTIVATED"
        TspBtnSerialPortState.BackColor = Color.Pink

        'Set NUD TX address min and max 
        NudTxAddress.Minimum = 0
        ' Six address bits keep the address below the device offsets 64, 128 and 192 added in
        ' MakeTxTelegram.
        NudTxAddress.Maximum = 63
        NudTxAddress.Value = 0

        'Fill in types of devices
        For Each dev As Device In [Enum].GetValues(GetType(Device))
            If dev <> Device.CAT Then   'don't add CAT
                CbxTxDeviceType.Items.Add(dev.ToString)
                If CbxTxDeviceType.Text = "" Then
                    CbxTxDeviceType.Text = dev.ToString
                End If
            End If
        Next dev

        'Set NUD TX data min and max 
        NudTxData.Minimum = 0
        NudTxData.Maximum = 63
        NudTxData.Value = 0

        'Set datagridview
        DgvAlmeDex.BorderStyle = BorderStyle.Fixed3D
        DgvAlmeDex.Dock = DockStyle.Fill
        DgvAlmeDex.ReadOnly = True
        DgvAlmeDex.AllowUserToAddRows = False
        DgvAlmeDex.AllowUserToDeleteRows = False
        DgvAlmeDex.AllowUserToOrderColumns = False
        DgvAlmeDex.AllowUserToResizeRows = False
        DgvAlmeDex.AllowDrop = False
        DgvAlmeDex.MultiSelect = False
        DgvAlmeDex.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DgvAlmeDex.RowHeadersVisible = False

        'Header style
        With DgvAlmeDex.ColumnHeadersDefaultCellStyle
            .BackColor = Color.LightYellow
            .SelectionBackColor = Color.LightYellow
            .Alignment = DataGridViewContentAlignment.MiddleCenter
            .WrapMode = DataGridViewTriState.False
        End With
        DgvAlmeDex.EnableHeadersVisualStyles = False
        DgvAlmeDex.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DgvAlmeDex.ColumnHeadersHeight = 25

        'Columns style
        DgvAlmeDex.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DgvAlmeDex.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DgvAlmeDex.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DgvAlmeDex.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DgvAlmeDex.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DgvAlmeDex.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

        'Checkbox list
        cbxTxAddressBits.Add(CbxTxAddressBit0)
        cbxTxAddressBits.Add(CbxTxAddressBit1)
        cbxTxAddressBits.Add(CbxTxAddressBit2)
        cbxTxAddressBits.Add(CbxTxAddressBit3)
        cbxTxAddressBits.Add(CbxTxAddressBit4)
        cbxTxAddressBits.Add(CbxTxAddressBit5)

        cbxTxDataBits.Add(CbxTxDataBit0)
        cbxTxDataBits.Add(CbxTxDataBit1)
        cbxTxDataBits.Add(CbxTxDataBit2)
        cbxTxDataBits.Add(CbxTxDataBit3)
        cbxTxDataBits.Add(CbxTxDataBit4)
        cbxTxDataBits.Add(CbxTxDataBit5)

        cbxRxBits.Add(CbxRxDataBit0)
        cbxRxBits.Add(CbxRxDataBit1)
        cbxRxBits.Add(CbxRxDataBit2)
        cbxRxBits.Add(CbxRxDataBit3)
        cbxRxBits.Add(CbxRxDataBit4)
        cbxRxBits.Add(CbxRxDataBit5)

    End Sub

    Private Sub TspAbout_Click(sender As Object, e As EventArgs) Handles TspAbout.Click
        AboutBox.ShowDialog() 'Show the about box
    End Sub

    ''' <summary>
    ''' Handles the Click event of the TspBtnSerialPortState control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
    Private Sub TspBtnSerialPortState_Click(sender As Object, e As EventArgs) Handles TspBtnSerialPortState.Click

        'Serial port is in deactivated state
        If Not serialPortActivated Then

            'Serial port name is good
            If TspCbxSerialPortName.Text.StartsWith("COM") Then

                'Open serial port
                Try
                    SerialPort.PortName = TspCbxSerialPortName.Text
                    SerialPort.BaudRate = 115200
                    SerialPort.DataBits = 8
                    SerialPort.StopBits = StopBits.One
                    SerialPort.Parity = Parity.None
                    ' If Open throws, the lines below are skipped and the state stays deactivated.
                    SerialPort.Open()
                    TspBtnSerialPortState.Text = "ACTIVATED"
                    TspBtnSerialPortState.BackColor = Color.LightGreen
                    serialPortActivated = True
                    ' Drops anything already in the receive buffer when the port opens.
                    SerialPort.ReadExisting()
                Catch ex As Exception
                    MessageBox.Show("Error activating serial port", "Serial port configuration error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            Else 'Serial port name has no correct name
                MessageBox.Show("Incorrect serial port name !", "Serial port configuration error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

        Else 'Serial port is in activated state

            'Close serial port
            If SerialPort.IsOpen Then
                SerialPort.Close()
            End If
            TspBtnSerialPortState.Text = "DEACTIVATED"
            TspBtnSerialPortState.BackColor = Color.Pink
            serialPortActivated = False

        End If

    End Sub

    ''' <summary>
    ''' Handles the Tick event of the TmrFindSerialPortNames control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
    Private Sub TmrFindSerialPortNames_Tick(sender As Object, e As EventArgs) Handles TmrFindSerialPortNames.Tick

        'Get serial port names
        With TspCbxSerialPortName.ComboBox

            ' Any change in the number of ports, including a port not in use, closes the active
            ' port and rebinds the list.
            If .Items.Count <> SerialPort.GetPortNames.Count Then

                'Close the serial port before the port names get refreshed
                If serialPortActivated Then

                    Try
                        'Serial port is lost
                        TspBtnSerialPortState.Text = "DEACTIVATED"
                        TspBtnSerialPortState.BackColor = Color.Pink
                        serialPortActivated = False
                        MessageBox.Show("Serial connection is lost.", "Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        SerialPort.Close()
                    Catch ex As Exception
                    End Try

                End If

                'Refresh serial port names
                .DataSource = SerialPort.GetPortNames
            End If

        End With

    End Sub

    ''' <summary>
    ''' Transmits the telegram.
    ''' </summary>
    Private Sub TransmitTelegram()

        ' With the port closed, nothing is sent and no TX row is logged.
        If SerialPort.IsOpen Then
            'Send telegram
            SerialPort.Write(TxTelegram, 0, 4)
            'Fill in data grid
            FillInDatagrid("TX", TxTelegram)
        End If

    End Sub

    ''' <summary>
    ''' Handles the DataReceived event of the SerialPort control.
    ''' </summary>
    ''' <param name="sender">The source of the event.</param>
    ''' <param name="e">The <see cref="SerialDataReceivedEventArgs"/> instance containing the event data.</param>
    Private Sub SerialPort_DataReceived(sender As Object, e As SerialDataReceivedEventArgs) Handles SerialPort.DataReceived
        Dim rxbyte As Byte

        'Read serial port - Positions bytes in the receiving telegram
        While SerialPort.BytesToRead > 0
            rxbyte = SerialPort.ReadByte

            ' The top two bits of each byte give its place in the telegram (00, 01, 10, 11 for
            ' bytes 0 to 3), so bytes are stored by value, not by arrival order. A slot that gets
            ' no new byte keeps the byte from the previous telegram.
            If (rxbyte And 192) = 0 Then
                RxTelegram(0) = rxbyte
            ElseIf (rxbyte And 192) = 64 Then
                RxTelegram(1) = rxbyte
            ElseIf (rxbyte And 192) = 128 Then
                RxTelegram(2) = rxbyte
            Else
                ' Only the byte with top bits 11 completes a telegram and triggers display.
                RxTelegram(3) = rxbyte

                'Display received telegram in the data grid
                If InvokeRequired Then
                    ' This handler runs off the UI thread. A copy of the array reaches
                    ' SerialPort_Read as sender, so later bytes cannot change it while it waits to
                    ' be logged. BeginInvoke does not wait for the UI thread, which may be closing
                    ' the port and so waiting for this handler to return.
                    BeginInvoke(New EventHandler(AddressOf SerialPort_Read), RxTelegram.Clone(), EventArgs.Empty)
                End If
            End If
        End While

    End Sub

    ''' <summary>
    ''' Actions at reception of a good telegram
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub SerialPort_Read(sender As Object, e As EventArgs)

        'Fill in data grid
        FillInDatagrid("RX", sender)

    End Sub

    Private Sub FrmAlmeDex_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing

        'Close serial port at form closing
        If SerialPort.IsOpen() Then
            SerialPort.Close()
        End If

    End Sub

    Private Sub CbxTxDeviceType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxTxDeviceType.SelectedIndexChanged

        MakeTxTelegram()

    End Sub

    ''' <summary>
    ''' Blocks typed keys so that typing cannot change the selected device type.
    ''' </summary>
    Private Sub CbxTxDeviceType_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxTxDeviceType.KeyPress

        'Abort key strocke change on combobox
        e.Handled = True

    End Sub

    Private Sub NudTxAddress_ValueChanged(sender As Object, e As EventArgs) Handles NudTxAddress.ValueChanged

        'Update checkboxes value based on NUD value
        For bit As Integer = 0 To 5
            ' CInt(2 ^ bit) gives the masks 1, 2, 4 … 32. Example: address 37 sets bits 0, 2 and
            ' 5.
            Dim cbxValue As Byte = Convert.ToInt32(NudTxAddress.Value) And CInt(2 ^ bit)
            For Each cbx As CheckBox In cbxTxAddressBits
                If CInt(cbx.Text) = bit Then
                    If cbxValue = 0 Then
                        cbx.Checked = False
                    Else
                        cbx.Checked = True
                    End If
                End If
            Next
        Next

        MakeTxTelegram()

    End Sub

    ''' <summary>
    ''' Bound to Click, not CheckedChanged, so setting Checked from the NUD handlers does not call
    ''' back here. CInt(cbx.Text) relies on each checkbox's Text being its bit number.
    ''' </summary>
    Private Sub CbxTxAddressBit_Click(sender As Object, e As EventArgs) Handles CbxTxAddressBit0.Click, CbxTxAddressBit1.Click, CbxTxAddressBit2.Click, CbxTxAddressBit3.Click, CbxTxAddressBit4.Click, CbxTxAddressBit5.Click

        Dim addressBits As Byte = 0

        'Make address value
        For Each cbx As CheckBox In cbxTxAddressBits
            If cbx.Checked Then
                addressBits = CByte(addressBits + 2 ^ CByte(cbx.Text))
            End If
        Next cbx

        NudTxAddress.Value = addressBits
        MakeTxTelegram()

    End Sub

    Private Sub NudTxData_ValueChanged(sender As Object, e As EventArgs) Handles NudTxData.ValueChanged

        'Update checkboxes value based on NUD value
        For bit As Integer = 0 To 5
            Dim cbxValue As Byte = Convert.ToInt32(NudTxData.Value) And CInt(2 ^ bit)
            For Each cbx As CheckBox In cbxTxDataBits
                If CInt(cbx.Text) = bit Then
                    If cbxValue = 0 Then
                        cbx.Checked = False
                    Else
                        cbx.Checked = True
                    End If
                End If
            Next
        Next

        MakeTxTelegram()

    End Sub

    Private Sub CbxTxDataBit_Click(sender As Object, e As EventArgs) Handles CbxTxDataBit0.Click, CbxTxDataBit1.Click, CbxTxDataBit2.Click, CbxTxDataBit3.Click, CbxTxDataBit4.Click, CbxTxDataBit5.Click

        Dim dataBits As Byte = 0

        'Make data value
        For Each cbx As CheckBox In cbxTxDataBits
            If cbx.Checked Then
                dataBits = CByte(dataBits + 2 ^ CInt(cbx.Text))
            End If
        Next cbx

        NudTxData.Value = dataBits
        MakeTxTelegram()

    End Sub

    Private Sub BtnTxTransmit_Click(sender As Object, e As EventArgs) Handles BtnTxTransmit.Click

        'Transmit telegram on serial port
        TransmitTelegram()

    End Sub

    ''' <summary>
    ''' Rows go in at index 0, so the newest telegram is on top. RowsAdded then selects it, and
    ''' SelectionChanged decodes it again from the hex text in column 1.
    ''' </summary>
    Private Sub FillInDatagrid(dir As String, tlg As Byte())

        Dim pcs As UInt16
        Dim data As Byte
        Dim dev As Device
        'Telegram
        Dim telegram As String = tlg(0).ToString("X2") & "-" & tlg(1).ToString("X2") & "-" & tlg(2).ToString("X2") & "-" & tlg(3).ToString("X2")

        'Convert telegram into PCS and data
        pcs = (Convert.ToUInt16(tlg(0)) << 5) And &H3E0S 'Bits 6 to 10
        ' Together with the line above, this rebuilds pcs from bits 0 to 4 of byte 0 and bits 0 to
        ' 4 of byte 1. Byte 0 bit 5 falls outside &H3E0, so it never reaches pcs. Example: 04-45
        ' gives 128 + 5 = 133.
        pcs = pcs + (Convert.ToUInt16(tlg(1)) And &H1FS)
        data = tlg(2) And &H3FS

        'Make device 
        Select Case pcs And &HC0S
            ' pcs bits 6 and 7 select the device, and pcs And &H3F is the address. These match the
            ' offsets 64, 128 and 192 added in MakeTxTelegram, so 133 is shown as S (5).
            Case 0
                dev = Device.CAT
            Case 64
                dev = Device.AW
            Case 128
                dev = Device.S
            Case 192
                dev = Device.IO
        End Select

        'Paint values into rows and columns
        DgvAlmeDex.Rows.Insert(0, dir, telegram, dev.ToString & " (" & (pcs And &H3FS).ToString & ")", data.ToString, DateTime.Now.ToString("HH:mm:ss.fffffff"))

        'Mark invalid RX telegrams (sent by PC)
        If dir = "RX" Then
            ' MakeTxTelegram never sets byte 0 bit 5, so an RX telegram without it has the form of
            ' one built by this tool.
            If (tlg(0) And &H20S) = 0 Then
                DgvAlmeDex.Rows(0).Cells(0).Style.BackColor = Color.Pink
                DgvAlmeDex.Rows(0).Cells(0).ToolTipText = "Telegram from PC, not captured by a device !"
            Else
                DgvAlmeDex.Rows(0).Cells(0).Style.BackColor = Color.LightGreen
            End If
        End If

    End Sub

    Private Sub DgvAlmeDex_SelectionChanged(sender As Object, e As EventArgs) Handles DgvAlmeDex.SelectionChanged

        If DgvAlmeDex.SelectedRows.Count > 0 Then
            'Extract elements from telegram
            Dim txtTlg As String() = CStr(DgvAlmeDex.SelectedRows(0).Cells(1).Value).Split("-")
            Dim pcs As UInt16
            Dim data As Byte
            Dim verif As Byte = 0

            'Convert telegram into PCS and data
            pcs = (Convert.ToInt16(txtTlg(0), 16) << 5) And &H3E0S 'Bits 6 to 10
            pcs = pcs + (Convert.ToInt16(txtTlg(1), 16) And &H1FS)
            ' The six data bits of byte 2. Shifting them right by one gives data bits 1 to 5, shown
            ' as the subaddress. Example: data 3 gives subaddress 1.
            data = Convert.ToByte(txtTlg(2), 16) And &H3FS

            'Display RX group name
            If (Convert.ToInt16(txtTlg(0), 16) And &H20S) = 0 Then
                ' A clear bit 5 is only flagged on RX rows. TX rows always have it clear.
                If DgvAlmeDex.SelectedRows(0).Cells(0).Value = "RX" Then
                    GbxRx.Text = "RX (telegram from PC, not captured by a device !)"
                    TxtRxDeviceAddress.BackColor = Color.Pink
                Else
                    GbxRx.Text = "RX (telegram from PC to Device)"
                    TxtRxDeviceAddress.BackColor = SystemColors.Control
                End If
            Else
                GbxRx.Text = "RX (telegram from Device to PC)"
                TxtRxDeviceAddress.BackColor = SystemColors.Control
            End If

            'Make device 
            Select Case pcs And &HC0S
                Case 0
                    TxtDeviceType.Text = Device.CAT.ToString
                Case 64
                    TxtDeviceType.Text = Device.AW.ToString
                Case 128
                    TxtDeviceType.Text = Device.S.ToString
                Case 192
                    TxtDeviceType.Text = Device.IO.ToString
            End Select
            'Device address
            TxtRxDeviceAddress.Text = (pcs And &H3FS).ToString
            'Extract and display data
            TxtRxData.Text = data.ToString
            'Extract and display subaddress
            TxtRxSubAddress.Text = (data >> 1).ToString
            'Display data bits
            For bit As Integer = 0 To 5
                Dim cbxValue As Byte = data And CInt(2 ^ bit)
                For Each cbx As CheckBox In cbxRxBits
                    If CInt(cbx.Text) = bit Then
                        If cbxValue = 0 Then
                            cbx.Checked = False
                        Else
                            cbx.Checked = True
                        End If
                    End If
                Next
            Next bit
            'Extrac checksum
            TxtRxChecksum.Text = txtTlg(3)
            'Calculation of checksum
            For index As Integer = 0 To 2
                ' This is the same XOR of bytes 0 to 2 as in MakeTxTelegram. verif.ToString("X2")
                ' is uppercase like the grid text, so the string compare matches exactly.
                verif = verif Xor Convert.ToInt32(txtTlg(index), 16)
            Next index
            If txtTlg(3) = verif.ToString("X2") Then
                TxtRxChecksum.BackColor = Color.LightGreen
            Else
                TxtRxChecksum.BackColor = Color.Pink
            End If
            'Display telegram
            TxtRxTelegram.Text = CStr(DgvAlmeDex.SelectedRows(0).Cells(1).Value)

        Else

            ' Reached when the list is cleared or nothing is selected.
            GbxRx.Text = "RX"
            'Reset device address color
            TxtRxDeviceAddress.BackColor = SystemColors.Control
            'Reset data
            TxtRxDeviceAddress.Text = ""
            TxtRxData.Text = ""
            TxtRxSubAddress.Text = ""
            'Reset checksum
            TxtRxChecksum.Text = ""
            TxtRxChecksum.BackColor = SystemColors.Control
            'Reset telegram
            TxtRxTelegram.Text = ""
            'Reset data bits
            For Each cbx As CheckBox In cbxRxBits
                cbx.Checked = False
            Next cbx

        End If

    End Sub

    Private Sub DgvAlmeDex_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DgvAlmeDex.RowsAdded

        'Select first row when a new item is added
        If DgvAlmeDex.Rows.Count > 1 Then
            ' Row 0 is the newest telegram, so selecting it refreshes the RX panel.
            DgvAlmeDex.Rows(0).Selected = True
        End If

    End Sub

    Private Sub BtnClearTelegramList_Click(sender As Object, e As EventArgs) Handles BtnClearTelegramList.Click

        'Empty datagridview
        DgvAlmeDex.Rows.Clear()

    End Sub

#End Region

    Private Sub MakeTxTelegram()

        'Start from the address
        Dim pcs As UInt16 = Convert.ToUInt16(NudTxAddress.Value)

        'Make address 
        Select Case CbxTxDeviceType.Text
            Case Device.AW.ToString
                pcs = CUShort(pcs + 64)
            Case Device.S.ToString
                pcs = CUShort(pcs + 128)
            Case Device.IO.ToString
                pcs = CUShort(pcs + 192)
        End Select

        'Compose telegram
        TxTelegram(0) = CByte(pcs >> 5)
        ' Low five bits of pcs, tagged with top bits 01 (+64). Example: 133 And 31 = 5, giving
        ' &H45.
        TxTelegram(1) = CByte((pcs And 31) + 64)
        ' Only the six data bits are kept, tagged with top bits 10 (+128). NudTxData already caps
        ' the value at 63.
        TxTelegram(2) = CByte((Convert.ToInt32(NudTxData.Value) And CInt(2 ^ 6) - 1) + 128)
        ' The top two bits of bytes 0 to 2 are 00, 01 and 10, so their XOR always has top bits 11.
        ' That is how the receive side recognises byte 3 as the last byte of a telegram. Example:
        ' S, address 5, data 3 gives pcs 133 and the telegram 04-45-83-C2.
        TxTelegram(3) = TxTelegram(2) Xor TxTelegram(1) Xor TxTelegram(0)

        'Display values
        TxtTxChecksum.Text = TxTelegram(3).ToString("X2")
        TxtTxTelegram.Text = TxTelegram(0).ToString("X2") & "-" & TxTelegram(1).ToString("X2") & "-" & TxTelegram(2).ToString("X2") & "-" & TxTelegram(3).ToString("X2")

    End Sub

#End Region

End Class
