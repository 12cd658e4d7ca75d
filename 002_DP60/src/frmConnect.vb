''' <summary>
''' Dialog where the user picks a COM port and either the default serial settings or custom ones,
''' then stores the choice in frmMain.SerialUse. Load fills the station list, and Shown reads the
''' port list from the registry before RefreshControl copies the current settings into the combo
''' boxes and radio buttons. Toggling radUser resizes the form and reloads the combos from either
''' the shared DefaultSerial or frmMain.SerialUse. Apply calls SaveFrmControl and then closes the
''' form whether or not saving succeeded.
''' </summary>
Public Class frmConnect
    ''' <summary>
    ''' Shared settings shown whenever default mode is selected; nothing in this class writes to it,
    ''' so choosing default only changes ConnectionMode.
    ''' </summary>
    Public Shared ReadOnly DefaultSerial As New clsSerial
    Private Sub radUser_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radUser.CheckedChanged
        If (radUser.Checked) Then
            picDown.Visible = False
            picUp.Visible = True
            gpbSetPort.Enabled = True
            Me.Size = New Size(259, 374)
        Else
            picDown.Visible = True
            picUp.Visible = False
            gpbSetPort.Enabled = False
            Me.Size = New Size(259, 200)
        End If
        ' RefreshControl sets this tag around its own radio changes, so the layout still updates
        ' but the combos, which it has already filled, are not reloaded.
        If (radUser.Tag = "Editing") Then
            Exit Sub
        End If

        ' Each combo is indexed so that SelectedIndex equals the stored value, e.g. Station 16
        ' selects the item "10".
        If (radUser.Checked) Then
            With frmMain.SerialUse
                Me.cmbSetStation.SelectedIndex = .Station
                Me.cmbSetBaudRate.SelectedIndex = .Baud(clsSerial.enmMode.Display)
                Me.cmbSetDataBit.SelectedIndex = .DataBit(clsSerial.enmMode.Display)
                Me.cmbSetParity.SelectedIndex = .Parity
                Me.cmbSetStopBit.SelectedIndex = .StopBit(clsSerial.enmMode.Display)
            End With
        Else
            With DefaultSerial
                Me.cmbSetStation.SelectedIndex = .Station
                Me.cmbSetBaudRate.SelectedIndex = .Baud(clsSerial.enmMode.Display)
                Me.cmbSetDataBit.SelectedIndex = .DataBit(clsSerial.enmMode.Display)
                Me.cmbSetParity.SelectedIndex = .Parity
                Me.cmbSetStopBit.SelectedIndex = .StopBit(clsSerial.enmMode.Display)
            End With
        End If
    End Sub

    '============================================================
    'Name       : RefreshComPort
    '------------------------------------------------------------
    'Task       : Refresh the list of serial ports in the combobox
    '============================================================
    Public Sub RefreshCOMPort()
        Dim oRegKey As Microsoft.Win32.RegistryKey
        Dim oaSubKeyName As String
        ' Clear all itemIn the combobox.
        cmbComm.Items.Clear()

        ' Get Serial Port Name from Machine Registry.
        oRegKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("HARDWARE\\DEVICEMAP\\SERIALCOMM")
        ' With no such key the list stays empty and the method returns before using the key.
        If oRegKey Is Nothing Then Exit Sub

        ' Add All Serial Port to combobox.
        For Each oaSubKeyName In oRegKey.GetValueNames
            ' Only value names containing "\Device" are used; each value's data is a port name
            ' such as "COM3", which is added as "3".
            If oaSubKeyName.Contains("\Device") Then  '**Check if the value have \Device** 
                'Add com port to combobox.
                cmbComm.Items.Add(oRegKey.GetValue(oaSubKeyName).ToString.Replace("COM", ""))
            End If
        Next
        oRegKey.Close()

    End Sub

    Private Sub frmConnect_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Ports are listed first so that RefreshControl can then put the saved port into
        ' cmbComm.Text.
        RefreshCOMPort()
        Me.RefreshControl()
    End Sub

    Private Sub frmConnect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text &= " - " & frmMain.ProgramName
        ' 0 to 255 gives 256 items, "00" to "FF", so an item's index is its station number.
        For iStationNumber As Integer = 0 To 255
            Me.cmbSetStation.Items.Add(Hex(iStationNumber).PadLeft(2, "0"c))
        Next

    End Sub
    ''' <summary>
    ''' Returns True when every control was set; any exception, such as a stored value outside a
    ''' combo's item range making SelectedIndex throw, is shown in a message and gives False.
    ''' </summary>
    Function RefreshControl() As Boolean
        Try
            Select Case frmMain.SerialUse.ConnectionMode
                Case clsSerial.enmConnectionMode.Default_
                    With DefaultSerial
                        Me.cmbSetStation.SelectedIndex = .Station
                        Me.cmbSetBaudRate.SelectedIndex = .Baud(clsSerial.enmMode.Display)
                        Me.cmbSetDataBit.SelectedIndex = .DataBit(clsSerial.enmMode.Display)
                        Me.cmbSetParity.SelectedIndex = .Parity
                        Me.cmbSetStopBit.SelectedIndex = .StopBit(clsSerial.enmMode.Display)
                    End With
                Case clsSerial.enmConnectionMode.User
                    With frmMain.SerialUse
                        Me.cmbSetStation.SelectedIndex = .Station
                        Me.cmbSetBaudRate.SelectedIndex = .Baud(clsSerial.enmMode.Display)
                        Me.cmbSetDataBit.SelectedIndex = .DataBit(clsSerial.enmMode.Display)
                        Me.cmbSetParity.SelectedIndex = .Parity
                        Me.cmbSetStopBit.SelectedIndex = .StopBit(clsSerial.enmMode.Display)
                    End With
            End Select

            With frmMain.SerialUse
                ' The port is written as text, so it shows even when it is not in the registry
                ' list.
                Me.cmbComm.Text = .Port
                ' Marks the radio changes below as coming from code, so radUser_CheckedChanged
                ' only changes the layout.
                radUser.Tag = "Editing"
                Select Case .ConnectionMode
                    Case clsSerial.enmConnectionMode.Default_
                        radDef.Checked = True
                    Case clsSerial.enmConnectionMode.User
                        radUser.Checked = True
                End Select
                ' Cleared so that later clicks by the user reload the combos again.
                radUser.Tag = ""
            End With

            RefreshControl = True

        Catch ex As Exception

            MessageBox.Show("Error! Func RefreshControl : " & ex.Message, "Error! - " & frmMain.ProgramName)
            RefreshControl = False
        End Try
    End Function

    ''' <summary>
    ''' Copies the form into frmMain.SerialUse and returns False after showing any exception; in
    ''' default mode only the port and mode are written, so the user values from before stay in
    ''' SerialUse.
    ''' </summary>
    Function SaveFrmControl() As Boolean
        Try
            With frmMain.SerialUse
                .Port = Me.cmbComm.Text
                If radUser.Checked Then
                    .ConnectionMode = clsSerial.enmConnectionMode.User
                    .Station = Me.cmbSetStation.SelectedIndex
                    ' Indexes are written back in the same Display form that RefreshControl reads
                    ' them in.
                    .Baud(clsSerial.enmMode.Display) = Me.cmbSetBaudRate.SelectedIndex
                    .DataBit(clsSerial.enmMode.Display) = Me.cmbSetDataBit.SelectedIndex
                    .Parity = Me.cmbSetParity.SelectedIndex
                    .StopBit(clsSerial.enmMode.Display) = Me.cmbSetStopBit.SelectedIndex
                Else
                    .ConnectionMode = clsSerial.enmConnectionMode.Default_
                End If
            End With

            SaveFrmControl = True

        Catch ex As Exception

            MessageBox.Show("Error! Func SaveFrmControl : " & ex.Message, "Error! - " & frmMain.ProgramName)
            SaveFrmControl = False
        End Try
    End Function

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Me.Cursor = Cursors.WaitCursor
        ' The panel is disabled while saving so that no control can be changed during the save.
        Me.pnlBase.Enabled = False
        Try
            If Not SaveFrmControl() Then
                MessageBox.Show("Apply not success.", "Set Connection - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch ex As Exception
            MessageBox.Show("Error! Sub btnApply_Click : " & ex.ToString, "Error! - " & frmMain.ProgramName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.pnlBase.Enabled = True
            Me.Cursor = Cursors.Default

            ' Closing is in Finally, so the form closes even after an error message.
            Me.Close()
        End Try
    End Sub

End Class
