''' <summary>
''' Edits single bits of two-digit hex register values held in text boxes on D35891, using this
''' form's combo box and check boxes. When the form is first shown, it parses each hex string, tests
''' bits with the mask constants and sets the controls to match. Each control handler then reads the
''' current text again, sets or clears only its own bit or bit pair, and writes the result back as
''' two uppercase hex digits. The text boxes are therefore the only shared state, and bits owned by
''' other controls survive every edit. SCR2writeBox is shared by eight check boxes, which together
''' cover all eight of its bits.
''' </summary>
Public Class AdvancedSettingsForm
    'Contstants for Switching Control Dv/Dt 
    Const dvdt1nsmask As Byte = &H3F
    Const dvdt2nsmask As Byte = &H40
    Const dvdt4nsmask As Byte = &H80
    Const dvdt8nsmask As Byte = &HC0
    ' Constants for PG_GOOD Slew Behavior Mask
    Const PGOODslewONmask As Byte = &HDF
    Const PGOODslewOFFmask As Byte = &H20
    ' Constants for Keep Alive On/OFF Mask
    Const KeepAliveONmask As Byte = &H80
    Const KeepAliveOFFmask As Byte = &H7F
    Const PGOODResetONmask As Byte = &H7F
    Const PGOODResetOFFmask As Byte = &H80
    'Constants for Don't Wait for Output < 300mV Masks
    Const B1Dontwaitfor300mVmask As Byte = &H1
    Const B1Waitfor300mVmask As Byte = &HFE
    Const B2Dontwaitfor300mVmask As Byte = &H2
    Const B2Waitfor300mVmask As Byte = &HFD
    Const B3Dontwaitfor300mVmask As Byte = &H4
    Const B3Waitfor300mVmask As Byte = &HFB
    Const BBDontwaitfor300mVMask As Byte = &H8
    Const BBWaitfor300mVmask As Byte = &HF7
    Const LDO2Dontwaitfor300mVMask As Byte = &H10
    Const LDO2Waitfor300mVmask As Byte = &HEF
    Const LDO3dontwaitfor300mVMask As Byte = &H20
    Const LDO3Waitfor300mVmask As Byte = &HDF
    Const LDO4Dontwaitfor300mVMask As Byte = &H40
    Const LDO4Waitfor300mVmask As Byte = &HBF
    ''' <summary>
    ''' Syncs every control with the hex text boxes; Shown is raised only the first time the form is
    ''' displayed. Convert.ToByte with base 16 throws FormatException or OverflowException on text
    ''' that is not a hex value from 00 to FF, which stops the sync with later controls not yet set.
    ''' </summary>
    Private Sub AdvancedSettingsForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        'B1,B2,B3,LDO2,LDO3,LDO4,BB
        Dim ValueDVDT As Byte
        ' Masking with &HC0 keeps only bits 6 and 7. Example: text A5 is 1010 0101, and A5 AND C0
        ' gives 80, so index 2 is chosen.
        ValueDVDT = Convert.ToByte(D35891.B1DTV1writeBox.Text, 16) And (dvdt8nsmask)
        If ValueDVDT = (dvdt8nsmask) Then
            ' Setting SelectedIndex raises ComboBox1_SelectedIndexChanged when the index actually
            ' changes, and that rewrites B1DTV1writeBox. It writes back the same two bits and
            ' keeps bits 0-5, so the value is unchanged; only the text is rewritten as two
            ' uppercase digits.
            ComboBox1.SelectedIndex = 3
        ElseIf ValueDVDT = (dvdt4nsmask) Then
            ComboBox1.SelectedIndex = 2
        ElseIf ValueDVDT = (dvdt2nsmask) Then
            ComboBox1.SelectedIndex = 1
        Else
            ' Both code bits are clear, so index 0 is chosen.
            ComboBox1.SelectedIndex = 0
        End If

        '**********************************************************************************************
        'Check PG_GOOD Timeout Hard Shutdown And PG_GOOD Slew Checkboxes
        '**********************************************************************************************
        If Convert.ToByte(D35891.SCR2writeBox.Text, 16) And KeepAliveONmask Then
            ' A nonzero And result converts to True in the If, so a set bit checks the box.
            ' Assigning Checked does not raise the Click events that write registers, so this sync
            ' causes no writes.
            CheckBox5.Checked = True
        Else
            CheckBox5.Checked = False
        End If

        ' Bit 5 of B1DTV1, B2DTV1, B3DTV1 and L2DTV1 drives CheckBox1 to CheckBox4 in that order.
        ' With A5 in B1DTV1, A5 AND 20 = 20, so CheckBox1 is checked.
        If Convert.ToByte(D35891.B1DTV1writeBox.Text, 16) And PGOODslewOFFmask Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If

        If Convert.ToByte(D35891.B2DTV1writeBox.Text, 16) And PGOODslewOFFmask Then
            CheckBox2.Checked = True
        Else
            CheckBox2.Checked = False
        End If

        If Convert.ToByte(D35891.B3DTV1writeBox.Text, 16) And PGOODslewOFFmask Then
            CheckBox3.Checked = True
        Else
            CheckBox3.Checked = False
        End If

        If Convert.ToByte(D35891.L2DTV1writeBox.Text, 16) And PGOODslewOFFmask Then
            CheckBox4.Checked = True
        Else
            CheckBox4.Checked = False
        End If

        '**********************************************************************************************
        'Check Don't Wait for Output < 300mV Checkboxes
        'B1,B2,B3,LDO2,LDO3,LDO4,BB
        '**********************************************************************************************
        If Convert.ToByte(D35891.SCR2writeBox.Text, 16) And B1Dontwaitfor300mVmask Then
            ' CheckBox6 to CheckBox12 each mirror one bit of SCR2writeBox, bits 0 to 6. The text
            ' is parsed again for every test, and each test reads the same unchanged text.
            CheckBox6.Checked = True
        Else
            CheckBox6.Checked = False
        End If

        If Convert.ToByte(D35891.SCR2writeBox.Text, 16) And B2Dontwaitfor300mVmask Then
            CheckBox7.Checked = True
        Else
            CheckBox7.Checked = False
        End If

        If Convert.ToByte(D35891.SCR2writeBox.Text, 16) And B3Dontwaitfor300mVmask Then
            CheckBox8.Checked = True
        Else
            CheckBox8.Checked = False
        End If

        If Convert.ToByte(D35891.SCR2writeBox.Text, 16) And BBDontwaitfor300mVMask Then
            CheckBox9.Checked = True
        Else
            CheckBox9.Checked = False
        End If

        If Convert.ToByte(D35891.SCR2writeBox.Text, 16) And LDO2Dontwaitfor300mVMask Then
            CheckBox10.Checked = True
        Else
            CheckBox10.Checked = False
        End If

        If Convert.ToByte(D35891.SCR2writeBox.Text, 16) And LDO3dontwaitfor300mVMask Then
            CheckBox11.Checked = True
        Else
            CheckBox11.Checked = False
        End If

        If Convert.ToByte(D35891.SCR2writeBox.Text, 16) And LDO4Dontwaitfor300mVMask Then
            CheckBox12.Checked = True
        Else
            CheckBox12.Checked = False
        End If
        '********************************************************************************************************
        'Check Keep Alive and Ignore Input Check Boxes
        'B1,B2,B3,LDO2,LDO3,LDO4,BB
        '********************************************************************************************************
        If Convert.ToByte(D35891.L2DTV1writeBox.Text, 16) And KeepAliveONmask Then
            ' CheckBox13 to CheckBox16 test bit 7 of L2DTV1, B3DTV2, B2DTV2 and B1DTV2
            ' respectively, reusing the keep-alive mask.
            CheckBox13.Checked = True
        Else
            CheckBox13.Checked = False
        End If

        If Convert.ToByte(D35891.B3DTV2writeBox.Text, 16) And KeepAliveONmask Then
            CheckBox14.Checked = True
        Else
            CheckBox14.Checked = False
        End If

        If Convert.ToByte(D35891.B2DTV2writeBox.Text, 16) And KeepAliveONmask Then
            CheckBox15.Checked = True
        Else
            CheckBox15.Checked = False
        End If

        If Convert.ToByte(D35891.B1DTV2writeBox.Text, 16) And KeepAliveONmask Then
            CheckBox16.Checked = True
        Else
            CheckBox16.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Hiding keeps the form and its control state. Because Shown is raised only on first display,
    ''' showing this instance again does not re-sync the controls from the text boxes.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Rewrites bits 6-7 of B1DTV1writeBox from the selected index and keeps bits 0-5 of its
    ''' current text. It also runs during the Shown sync.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        'B1,B2,B3,BB,LDO2,LDO3,LDO4
        Dim RegisterValue As Byte
        Dim SettingsText As String

        If ComboBox1.SelectedIndex = 0 Then
            ' Index 0 clears both code bits: A5 AND 3F = 25.
            RegisterValue = Convert.ToByte(D35891.B1DTV1writeBox.Text, 16) And dvdt1nsmask
        ElseIf ComboBox1.SelectedIndex = 1 Then
            RegisterValue = Convert.ToByte(D35891.B1DTV1writeBox.Text, 16) And dvdt1nsmask
            ' Index 1 clears both bits, then sets bit 6: 25 OR 40 = 65.
            RegisterValue = RegisterValue Or dvdt2nsmask
        ElseIf ComboBox1.SelectedIndex = 2 Then
            RegisterValue = Convert.ToByte(D35891.B1DTV1writeBox.Text, 16) And dvdt1nsmask
            ' Index 2 sets bit 7 only: 25 OR 80 = A5.
            RegisterValue = RegisterValue Or dvdt4nsmask
        Else ' selectedindex = 3
            ' OR with &HC0 sets both bits, so no clearing step is needed: A5 OR C0 = E5.
            RegisterValue = (Convert.ToByte(D35891.B1DTV1writeBox.Text, 16)) Or dvdt8nsmask
        End If


        ' Convert.ToString(byte, 16) drops leading zeros, so values below 16 get a 0 prefix to
        ' keep two digits. Example: 0A gives a, then 0a, then 0A after ToUpper.
        If RegisterValue < 16 Then
            SettingsText = "0" & Convert.ToString(RegisterValue, 16)
        Else
            SettingsText = Convert.ToString(RegisterValue, 16)
        End If
        D35891.B1DTV1writeBox.Text = SettingsText.ToUpper
    End Sub

    ''' <summary>
    ''' Click fires after a user toggle has already updated Checked, so Checked gives the new state.
    ''' The handler sets or clears bit 7 of SCR2writeBox; bits 0-6 belong to CheckBox6 to CheckBox12
    ''' and are taken from the current text unchanged.
    ''' </summary>
    Private Sub CheckBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.Click
        Dim RegisterValue As Byte
        Dim SettingsText As String

        If CheckBox5.Checked = True Then
            ' Example: SCR2 text 05 with the box checked gives 05 OR 80 = 85.
            RegisterValue = Convert.ToByte(D35891.SCR2writeBox.Text, 16) Or KeepAliveONmask
        Else
            ' Unchecked: 85 AND 7F = 05, which restores the lower bits as they were.
            RegisterValue = Convert.ToByte(D35891.SCR2writeBox.Text, 16) And KeepAliveOFFmask
        End If

        If RegisterValue < 16 Then
            SettingsText = "0" & Convert.ToString(RegisterValue, 16)
        Else
            SettingsText = Convert.ToString(RegisterValue, 16)
        End If
        D35891.SCR2writeBox.Text = SettingsText.ToUpper
    End Sub

    ''' <summary>
    ''' Sets (checked) or clears (unchecked) bit 5 of B1DTV1writeBox. The Dv/Dt bits edited by
    ''' ComboBox1 stay intact because each handler reads the current text before writing.
    ''' </summary>
    Private Sub CheckBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.Click
        Dim RegisterValue As Byte
        Dim SettingsText As String

        If CheckBox1.Checked = True Then
            RegisterValue = Convert.ToByte(D35891.B1DTV1writeBox.Text, 16) Or PGOODslewOFFmask
        Else
            ' &HDF clears only bit 5: E5 AND DF = C5.
            RegisterValue = Convert.ToByte(D35891.B1DTV1writeBox.Text, 16) And PGOODslewONmask
        End If

        If RegisterValue < 16 Then
            SettingsText = "0" & Convert.ToString(RegisterValue, 16)
        Else
            SettingsText = Convert.ToString(RegisterValue, 16)
        End If
        D35891.B1DTV1writeBox.Text = SettingsText.ToUpper
    End Sub

    ''' <summary>
    ''' Same bit-5 edit as CheckBox1, applied to B2DTV1writeBox.
    ''' </summary>
    Private Sub CheckBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.Click
        Dim RegisterValue As Byte
        Dim SettingsText As String

        If CheckBox2.Checked = True Then
            RegisterValue = Convert.ToByte(D35891.B2DTV1writeBox.Text, 16) Or PGOODslewOFFmask
        Else
            RegisterValue = Convert.ToByte(D35891.B2DTV1writeBox.Text, 16) And PGOODslewONmask
        End If

        If RegisterValue < 16 Then
            SettingsText = "0" & Convert.ToString(RegisterValue, 16)
        Else
            SettingsText = Convert.ToString(RegisterValue, 16)
        End If
        D35891.B2DTV1writeBox.Text = SettingsText.ToUpper
    End Sub

    ''' <summary>
    ''' Same bit-5 edit, applied to B3DTV1writeBox.
    ''' </summary>
    Private Sub CheckBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.Click
        Dim RegisterValue As Byte
        Dim SettingsText As String

        If CheckBox3.Checked = True Then
            RegisterValue = Convert.ToByte(D35891.B3DTV1writeBox.Text, 16) Or PGOODslewOFFmask
        Else
            RegisterValue = Convert.ToByte(D35891.B3DTV1writeBox.Text, 16) And PGOODslewONmask
        End If

        If RegisterValue < 16 Then
            SettingsText = "0" & Convert.ToString(RegisterValue, 16)
        Else
            SettingsText = Convert.ToString(RegisterValue, 16)
        End If
        D35891.B3DTV1writeBox.Text = SettingsText.ToUpper
    End Sub

    ''' <summary>
    ''' Same bit-5 edit on L2DTV1writeBox. Bit 7 of this register belongs to CheckBox13, and the two
    ''' boxes edit one register without overwriting each other.
    ''' </summary>
    Private Sub CheckBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.Click
        Dim RegisterValue As Byte
        Dim SettingsText As String

        If CheckBox4.Checked = True Then
            RegisterValue = Convert.ToByte(D35891.L2DTV1writeBox.Text, 16) Or PGOODslewOFFmask
        Else
            RegisterValue = Convert.ToByte(D35891.L2DTV1writeBox.Text, 16) And PGOODslewONmask
        End If

        If RegisterValue < 16 Then
            SettingsText = "0" & Convert.ToString(RegisterValue, 16)
        Else
            SettingsText = Convert.ToString(RegisterValue, 16)
        End If
        D35891.L2DTV1writeBox.Text = SettingsText.ToUpper
    End Sub

    ''' <summary>
    ''' Bit 0 of SCR2writeBox. Example: text 05 unchecked gives 05 AND FE = 04.
    ''' </summary>
    Private Sub CheckBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.Click
        Dim RegisterValue As Byte
        Dim SettingsText As String

        If CheckBox6.Checked = True Then
            RegisterValue = Convert.ToByte(D35891.SCR2writeBox.Text, 16) Or B1Dontwaitfor300mVmask
        Else
            RegisterValue = Convert.ToByte(D35891.SCR2writeBox.Text, 16) And B1Waitfor300mVmask
        End If

        If RegisterValue < 16 Then
            SettingsText = "0" & Convert.ToString(RegisterValue, 16)
        Else
            SettingsText = Convert.ToString(RegisterValue, 16)
        End If
        D35891.SCR2writeBox.Text = SettingsText.ToUpper
    End Sub

    ''' <summary>
    ''' Bit 1 of SCR2writeBox: 05 OR 02 = 07 when checked.
    ''' </summary>
    Private Sub CheckBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox7.Click
        Dim RegisterValue As Byte
        Dim SettingsText As String

        If CheckBox7.Checked = True Then
            RegisterValue = Convert.ToByte(D35891.SCR2writeBox.Text, 16) Or B2Dontwaitfor300mVmask
        Else
            RegisterValue = Convert.ToByte(D35891.SCR2writeBox.Text, 16) And B2Waitfor300mVmask
        End If

        If RegisterValue < 16 Then
            SettingsText = "0" & Convert.ToString(RegisterValue, 16)
        Else
            SettingsText = Convert.ToString(RegisterValue, 16)
        End If
        D35891.SCR2writeBox.Text = SettingsText.ToUpper
    End Sub


    ''' <summary>
    ''' Bit 2 (&amp;H4) of SCR2writeBox. Clearing with &amp;HFB leaves the other seven bits.
    ''' </summary>
    Private Sub CheckBox8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox8.Click
        Dim RegisterValue As Byte
        Dim SettingsText As String

        If CheckBox8.Checked = True Then
            RegisterValue = Convert.ToByte(D35891.SCR2writeBox.Text, 16) Or B3Dontwaitfor300mVmask
        Else
            RegisterValue = Convert.ToByte(D35891.SCR2writeBox.Text, 16) And B3Waitfor300mVmask
        End If

        If RegisterValue < 16 Then
            SettingsText = "0" & Convert.ToString(RegisterValue, 16)
        Else
            SettingsText = Convert.ToString(RegisterValue, 16)
        End If
        D35891.SCR2writeBox.Text = SettingsText.ToUpper
    End Sub

    ''' <summary>
    ''' Bit 3 (&amp;H8) of SCR2writeBox.
    ''' </summary>
    Private Sub CheckBox9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox9.Click
        Dim RegisterValue As Byte
        Dim SettingsText As String

        If CheckBox9.Checked = True Then
            RegisterValue = Convert.ToByte(D35891.SCR2writeBox.Text, 16) Or BBDontwaitfor300mVMask
        Else
            RegisterValue = Convert.ToByte(D35891.SCR2writeBox.Text, 16) And BBWaitfor300mVmask
        End If

        If RegisterValue < 16 Then
            SettingsText = "0" & Convert.ToString(RegisterValue, 16)
        Else
            SettingsText = Convert.ToString(RegisterValue, 16)
        End If
        D35891.SCR2writeBox.Text = SettingsText.ToUpper
    End Sub

    ''' <summary>
    ''' Bit 4 (&amp;H10) of SCR2writeBox.
    ''' </summary>
    Private Sub CheckBox10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox10.Click
        Dim RegisterValue As Byte
        Dim SettingsText As String

        If CheckBox10.Checked = True Then
            RegisterValue = Convert.ToByte(D35891.SCR2writeBox.Text, 16) Or LDO2Dontwaitfor300mVMask
        Else
            RegisterValue = Convert.ToByte(D35891.SCR2writeBox.Text, 16) And LDO2Waitfor300mVmask
        End If

        ' Padding matters here. Clearing bit 4 from 1A gives 1A AND EF = 0A, which would otherwise
        ' be written as the single digit A.
        If RegisterValue < 16 Then
            SettingsText = "0" & Convert.ToString(RegisterValue, 16)
        Else
            SettingsText = Convert.ToString(RegisterValue, 16)
        End If
        D35891.SCR2writeBox.Text = SettingsText.ToUpper
    End Sub

    ''' <summary>
    ''' Bit 5 (&amp;H20) of SCR2writeBox.
    ''' </summary>
    Private Sub CheckBox11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox11.Click
        Dim RegisterValue As Byte
        Dim SettingsText As String

        If CheckBox11.Checked = True Then
            RegisterValue = Convert.ToByte(D35891.SCR2writeBox.Text, 16) Or LDO3dontwaitfor300mVMask
        Else
            RegisterValue = Convert.ToByte(D35891.SCR2writeBox.Text, 16) And LDO3Waitfor300mVmask
        End If

        If RegisterValue < 16 Then
            SettingsText = "0" & Convert.ToString(RegisterValue, 16)
        Else
            SettingsText = Convert.ToString(RegisterValue, 16)
        End If
        D35891.SCR2writeBox.Text = SettingsText.ToUpper
    End Sub

    ''' <summary>
    ''' Bit 6 (&amp;H40) of SCR2writeBox. With CheckBox5 on bit 7, this completes the register.
    ''' </summary>
    Private Sub CheckBox12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox12.Click
        Dim RegisterValue As Byte
        Dim SettingsText As String

        If CheckBox12.Checked = True Then
            RegisterValue = Convert.ToByte(D35891.SCR2writeBox.Text, 16) Or LDO4Dontwaitfor300mVMask
        Else
            RegisterValue = Convert.ToByte(D35891.SCR2writeBox.Text, 16) And LDO4Waitfor300mVmask
        End If

        If RegisterValue < 16 Then
            SettingsText = "0" & Convert.ToString(RegisterValue, 16)
        Else
            SettingsText = Convert.ToString(RegisterValue, 16)
        End If
        D35891.SCR2writeBox.Text = SettingsText.ToUpper
    End Sub

    ''' <summary>
    ''' Bit 7 of L2DTV1writeBox, which shares the register with CheckBox4's bit 5.
    ''' </summary>
    Private Sub CheckBox13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox13.Click
        Dim RegisterValue As Byte
        Dim SettingsText As String

        If CheckBox13.Checked = True Then
            RegisterValue = Convert.ToByte(D35891.L2DTV1writeBox.Text, 16) Or KeepAliveONmask
        Else
            RegisterValue = Convert.ToByte(D35891.L2DTV1writeBox.Text, 16) And KeepAliveOFFmask
        End If

        If RegisterValue < 16 Then
            SettingsText = "0" & Convert.ToString(RegisterValue, 16)
        Else
            SettingsText = Convert.ToString(RegisterValue, 16)
        End If
        D35891.L2DTV1writeBox.Text = SettingsText.ToUpper
    End Sub

    ''' <summary>
    ''' Bit 7 of B3DTV2writeBox.
    ''' </summary>
    Private Sub CheckBox14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox14.Click
        Dim RegisterValue As Byte
        Dim SettingsText As String

        If CheckBox14.Checked = True Then
            RegisterValue = Convert.ToByte(D35891.B3DTV2writeBox.Text, 16) Or KeepAliveONmask
        Else
            RegisterValue = Convert.ToByte(D35891.B3DTV2writeBox.Text, 16) And KeepAliveOFFmask
        End If

        If RegisterValue < 16 Then
            SettingsText = "0" & Convert.ToString(RegisterValue, 16)
        Else
            SettingsText = Convert.ToString(RegisterValue, 16)
        End If
        D35891.B3DTV2writeBox.Text = SettingsText.ToUpper
    End Sub

    ''' <summary>
    ''' Bit 7 of B2DTV2writeBox.
    ''' </summary>
    Private Sub CheckBox15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox15.Click
        Dim RegisterValue As Byte
        Dim SettingsText As String

        If CheckBox15.Checked = True Then
            RegisterValue = Convert.ToByte(D35891.B2DTV2writeBox.Text, 16) Or KeepAliveONmask
        Else
            RegisterValue = Convert.ToByte(D35891.B2DTV2writeBox.Text, 16) And KeepAliveOFFmask
        End If

        If RegisterValue < 16 Then
            SettingsText = "0" & Convert.ToString(RegisterValue, 16)
        Else
            SettingsText = Convert.ToString(RegisterValue, 16)
        End If
        D35891.B2DTV2writeBox.Text = SettingsText.ToUpper
    End Sub

    ''' <summary>
    ''' Bit 7 of B1DTV2writeBox.
    ''' </summary>
    Private Sub CheckBox16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox16.Click
        Dim RegisterValue As Byte
        Dim SettingsText As String

        If CheckBox16.Checked = True Then
            RegisterValue = Convert.ToByte(D35891.B1DTV2writeBox.Text, 16) Or KeepAliveONmask
        Else
            ' Clearing: 80 AND 7F = 00, which is written as 00 because of the padding step.
            RegisterValue = Convert.ToByte(D35891.B1DTV2writeBox.Text, 16) And KeepAliveOFFmask
        End If

        If RegisterValue < 16 Then
            SettingsText = "0" & Convert.ToString(RegisterValue, 16)
        Else
            SettingsText = Convert.ToString(RegisterValue, 16)
        End If
        D35891.B1DTV2writeBox.Text = SettingsText.ToUpper
    End Sub


End Class
