Imports Xunit

''' <summary>
''' Drives the default instances of D35891 and AdvancedSettingsForm, as the program joins them.
''' </summary>
Public Class AdvancedSettingsFormTests
    ''' <summary>
    ''' xUnit builds a new instance of this class for every test, so this constructor runs before
    ''' each one: the main window is showing, and the next use of AdvancedSettingsForm gets a new
    ''' dialog.
    ''' </summary>
    Public Sub New()
        D35891.Show()
        ' A fresh dialog for each test, so its first Show loads it again.
        My.Forms.AdvancedSettingsForm = Nothing
    End Sub

    ' Raises Click as a user's click does: OnClick toggles Checked first.
    Private Shared Sub UserClick(ByVal box As CheckBox)
        ' OnClick is protected, so reflection is the only way to reach it from here.
        GetType(CheckBox).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, New Object() {EventArgs.Empty})
    End Sub

    ' Clicks the box twice, checking the text of its write box after each click.
    Private Shared Sub AssertToggles(ByVal box As CheckBox, ByVal writeBox As TextBox, ByVal start As String, ByVal checkedText As String)
        ' Two clicks, so the test sees the bit both set and cleared, and the rest of the byte
        ' kept.
        writeBox.Text = start
        UserClick(box)
        Assert.Equal(checkedText, writeBox.Text)
        UserClick(box)
        Assert.Equal(start, writeBox.Text)
    End Sub

    <Fact>
    Public Sub FirstShowLoadsEachControlFromItsBit()
        D35891.B1DTV1writeBox.Text = "A5"
        D35891.B2DTV1writeBox.Text = "DF"
        D35891.B3DTV1writeBox.Text = "20"
        D35891.L2DTV1writeBox.Text = "80"
        D35891.B1DTV2writeBox.Text = "7F"
        D35891.B2DTV2writeBox.Text = "80"
        D35891.B3DTV2writeBox.Text = "FF"
        D35891.SCR2writeBox.Text = "A9"
        ' Main's button shows the dialog's default instance, and DoEvents lets that first show
        ' finish before the controls are read.
        D35891.cmdAdvancedSettings.PerformClick()
        Application.DoEvents()

        With AdvancedSettingsForm
            ' The combo index follows bits 7 and 6 of B1DTV1: A5 is 1010 0101, so the bits give 2,
            ' the third item.
            Assert.Equal("4ns", .ComboBox1.Text)
            Dim boxes() As CheckBox = {.CheckBox1, .CheckBox2, .CheckBox3, .CheckBox4, .CheckBox5, .CheckBox6, .CheckBox7, .CheckBox8,
                                       .CheckBox9, .CheckBox10, .CheckBox11, .CheckBox12, .CheckBox13, .CheckBox14, .CheckBox15, .CheckBox16}
            ' Bit 5 of A5, DF, 20 and 80 gives the first four values; bit 7 of A9 gives CheckBox5;
            ' A9's bits 0 to 6 give CheckBox6 to CheckBox12; bit 7 of 80, FF, 80 and 7F gives
            ' CheckBox13 to CheckBox16.
            Dim expected() As Boolean = {True, False, True, False, True, True, False, False,
                                         True, False, True, False, True, True, True, False}
            Assert.Equal(expected, boxes.Select(Function(b) b.Checked).ToArray())
        End With
        ' Loading the controls must not write back to the boxes they were read from.
        Assert.Equal("A5", D35891.B1DTV1writeBox.Text)
    End Sub

    <Fact>
    Public Sub SlewTimeRewritesOnlyBits7And6()
        ' Each tuple is (index, text before, text after): index 1 on C5 (1100 0101) gives 0100
        ' 0101, 45, with the low six bits kept.
        For Each c In {(0, "C5", "05"), (1, "C5", "45"), (2, "C5", "85"), (3, "05", "C5")}
            D35891.B1DTV1writeBox.Text = c.Item2
            ' The rewrite follows from setting SelectedIndex alone, with no user input.
            AdvancedSettingsForm.ComboBox1.SelectedIndex = c.Item1
            Assert.Equal(c.Item3, D35891.B1DTV1writeBox.Text)
        Next
    End Sub

    <Fact>
    Public Sub PgoodSlewBoxesToggleBit5OfTheirOwnBox()
        ' 8A to AA is bit 5 (20 hex) set, with the other bits unchanged.
        AssertToggles(AdvancedSettingsForm.CheckBox1, D35891.B1DTV1writeBox, "8A", "AA")
        AssertToggles(AdvancedSettingsForm.CheckBox2, D35891.B2DTV1writeBox, "8A", "AA")
        AssertToggles(AdvancedSettingsForm.CheckBox3, D35891.B3DTV1writeBox, "8A", "AA")
        AssertToggles(AdvancedSettingsForm.CheckBox4, D35891.L2DTV1writeBox, "8A", "AA")
    End Sub

    <Fact>
    Public Sub PgoodTimeoutHardShutdownTogglesBit7OfScr2()
        AssertToggles(AdvancedSettingsForm.CheckBox5, D35891.SCR2writeBox, "05", "85")
    End Sub

    <Fact>
    Public Sub DontWaitBoxesEachToggleTheirOwnScr2Bit()
        With AdvancedSettingsForm
            ' CheckBox6 to CheckBox12 stand for SCR2 bits 0 to 6 in order.
            Dim boxes() As CheckBox = {.CheckBox6, .CheckBox7, .CheckBox8, .CheckBox9, .CheckBox10, .CheckBox11, .CheckBox12}
            Dim setTexts() As String = {"81", "83", "87", "8F", "9F", "BF", "FF"}
            Dim clearTexts() As String = {"FE", "FC", "F8", "F0", "E0", "C0", "80"}
            ' Starting at 80 shows that no box here touches bit 7, which belongs to CheckBox5.
            D35891.SCR2writeBox.Text = "80"
            For i = 0 To 6
                UserClick(boxes(i))
                Assert.Equal(setTexts(i), D35891.SCR2writeBox.Text)
            Next
            ' Clearing in the same order removes the low bits one at a time: FF, then FE, then FC.
            For i = 0 To 6
                UserClick(boxes(i))
                Assert.Equal(clearTexts(i), D35891.SCR2writeBox.Text)
            Next
        End With
    End Sub

    <Fact>
    Public Sub KeepAliveBoxesToggleBit7OfTheirOwnBox()
        ' The order runs backwards: CheckBox16 uses B1DTV2, and CheckBox13 uses L2DTV1.
        AssertToggles(AdvancedSettingsForm.CheckBox16, D35891.B1DTV2writeBox, "35", "B5")
        AssertToggles(AdvancedSettingsForm.CheckBox15, D35891.B2DTV2writeBox, "35", "B5")
        AssertToggles(AdvancedSettingsForm.CheckBox14, D35891.B3DTV2writeBox, "35", "B5")
        AssertToggles(AdvancedSettingsForm.CheckBox13, D35891.L2DTV1writeBox, "15", "95")
        ' LDO2's PGOOD slew and keep-alive boxes share L2DTV1.
        D35891.L2DTV1writeBox.Text = "00"
        ' 00 becomes 20 (bit 5), then A0 (bit 7 added), then 80 (bit 5 cleared, bit 7 kept), then
        ' 00.
        For Each c In {(AdvancedSettingsForm.CheckBox4, "20"), (AdvancedSettingsForm.CheckBox13, "A0"),
                       (AdvancedSettingsForm.CheckBox4, "80"), (AdvancedSettingsForm.CheckBox13, "00")}
            UserClick(c.Item1)
            Assert.Equal(c.Item2, D35891.L2DTV1writeBox.Text)
        Next
    End Sub

    <Fact>
    Public Sub OkHidesAndTheNextShowBringsBackTheSameDialog()
        D35891.SCR2writeBox.Text = "00"
        D35891.cmdAdvancedSettings.PerformClick()
        Application.DoEvents()
        Dim dialog = AdvancedSettingsForm
        UserClick(dialog.CheckBox6)
        dialog.cmdOK.PerformClick()
        Assert.False(dialog.Visible)

        ' With SCR2 at 00, a reload on this show would clear CheckBox6, so its staying checked
        ' shows the second show keeps the state left by OK.
        D35891.SCR2writeBox.Text = "00"
        D35891.cmdAdvancedSettings.PerformClick()
        Application.DoEvents()
        Assert.Same(dialog, AdvancedSettingsForm)
        Assert.True(dialog.Visible)
        Assert.True(dialog.CheckBox6.Checked)
        dialog.Hide()
    End Sub
End Class
