Imports System.Reflection
Imports System.Runtime.Serialization.Formatters.Binary

Public Class SettingsTests

    Private ReadOnly Form As mDACS.MainForm = MainWindow()

    ''' <summary>
    ''' Calls a non-public MainForm instance method by name, passing Args through, and returns its
    ''' result (Nothing for a Sub); callers wrap it in Ui because the method touches the window's
    ''' controls.
    ''' </summary>
    Private Function Run(Name As String, ParamArray Args As Object()) As Object
        Return GetType(mDACS.MainForm).GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form, Args)
    End Function

    ''' <summary>A BinaryFormatter with the binder the settings file load uses.</summary>
    Private Function SettingsFileFormatter() As BinaryFormatter
        Return FileFormatter("SettingsListBinder")
    End Function

    ''' <summary>Shows the settings page with a loaded settings list and lets the status timer enable its buttons.</summary>
    Private Sub ShowSettingsPage()
        Ui(Sub()
               ' Sixteen zeros give the list the length that MapControlsToSettings fills, matching
               ' the sixteen values asserted in the round-trip test.
               mDACS.CommSupport.SettingsList = Enumerable.Repeat(0, 16).ToList()
               Form.XtraTabControl.SelectedTabPageIndex = 3
           End Sub)
        ' The sleep runs outside Ui so the window's thread stays free and its status timer can
        ' tick.
        Threading.Thread.Sleep(500)
    End Sub

    ''' <summary>Audio 9, units 2, low voltage disabled, sequence 5 (trigger 2, repeat 3, timer 2.5 s, altitude comparator 5), telemetry 3 with items 1 + 2.</summary>
    Private Sub ChooseValues()
        ' The same button is clicked again between save and load in the round-trip test, so the
        ' controls checked afterwards are set from the deserialized list.
        Form.SettingsButton8.PerformClick()
        Form.ArmAdjust.Value = 25 : Form.MainAdjust.Value = 7 : Form.DMode3Button.Checked = True
        Form.VoltBox.Checked = True : Form.MaxVelBox.Checked = True
        Form.EnglishBox.Checked = False : Form.PerHourBox.Checked = True
        Form.PiezoAdjust.Value = 5 : Form.DrogueDelayAdjust.Value = 4
        Form.OCSComboBox.SelectedIndex = 5 : Form.EventComboBox.SelectedIndex = 2 : Form.OCVAdjust.Value = 3
        ' The 2.5 s timer goes into the list as 25, and the comparator value 5 stays 5.
        Form.ATIAdjust.Value = 2.5D : Form.CompComboBox.SelectedIndex = 2 : Form.ACVAdjust.Value = 5
        Form.Launch05Button.Checked = True : Form.TimestampBox.Checked = True : Form.AltBox.Checked = True
        Form.VelBox.Checked = False : Form.TempBox.Checked = False : Form.EventBox.Checked = False
    End Sub

    <Fact>
    Public Sub SettingsFileRoundTripGivesBackTheEditorValues()
        ShowSettingsPage()
        Ui(Sub()
               ChooseValues()
               Run("MapControlsToSettings")
               Dim Chosen = mDACS.CommSupport.SettingsList.ToList()
               ' Reading the list in order gives arm 25, main 7, mode 3, and so on; 2.5 s shows up
               ' as the 25 in the twelfth position.
               Assert.Equal({25, 7, 3, 9, 2, 2, 5, 4, 5, 2, 3, 25, 2, 5, 3, 3}, Chosen)
               Dim File As New IO.MemoryStream()
               ' The list is written with the same formatter setup the load uses, so the read-back
               ' passes through the settings binder.
               SettingsFileFormatter().Serialize(File, mDACS.CommSupport.SettingsList)
               Form.SettingsButton8.PerformClick()
               File.Position = 0
               mDACS.CommSupport.SettingsList = CType(SettingsFileFormatter().Deserialize(File), List(Of Integer))
               ' The False argument is passed straight to MapSettingsToControls.
               Run("MapSettingsToControls", False)
               Assert.Equal({25D, 7D, 2.5D, 5D}, {Form.ArmAdjust.Value, Form.MainAdjust.Value, Form.ATIAdjust.Value, Form.ACVAdjust.Value})
               Assert.True(Form.DMode3Button.Checked And Form.PerHourBox.Checked And Form.Launch05Button.Checked And Form.AltBox.Checked)
               ' Mapping the restored controls back must give the saved list again, so the two
               ' mappings undo each other for these values.
               Run("MapControlsToSettings")
               Assert.Equal(Chosen, mDACS.CommSupport.SettingsList)
           End Sub)
    End Sub

    <Fact>
    Public Sub BinderRefusesAFileHoldingAnotherType()
        Dim File As New IO.MemoryStream()
        Dim Formatter As New BinaryFormatter()
        ' A plain formatter writes a List(Of String), which the settings binder must reject when
        ' it reads the stream.
        Formatter.Serialize(File, New List(Of String) From {"30", "5"})
        File.Position = 0
        Dim Refused = Assert.Throws(Of Runtime.Serialization.SerializationException)(Function() SettingsFileFormatter().Deserialize(File))
        ' Only the start of the message is checked, since the rest holds the assembly-qualified
        ' type details.
        Assert.StartsWith("Unexpected type in settings file: System.Collections.Generic.List`1[[System.String", Refused.Message)
    End Sub

    <Fact>
    Public Sub ValidationListsEachFaultAndStopsThePrint()
        ShowSettingsPage()
        ' Sets the aux controls and Power1, checks only EventBox when Items is True, then either
        ' prints (leaving Valid as Nothing) or calls SettingsValidation and returns its result
        ' along with the joined dialog messages.
        Dim Check = Function(Ocs As Integer, Trigger As Integer, Timer As Decimal, Comparator As Integer, Value As Integer, Items As Boolean, Print As Boolean)
                        Dim Valid As Object = Nothing
                        Dim Messages = Answering(Sub()
                                                     Form.OCSComboBox.SelectedIndex = Ocs : Form.EventComboBox.SelectedIndex = Trigger
                                                     Form.ATIAdjust.Value = Timer : Form.CompComboBox.SelectedIndex = Comparator : Form.ACVAdjust.Value = Value
                                                     Form.Power1Button.Checked = True
                                                     For Each Item In {Form.TimestampBox, Form.AltBox, Form.VelBox, Form.TempBox, Form.EventBox}
                                                         ' Is binds tighter than And, so this reads as Items
                                                         ' And (Item Is EventBox).
                                                         Item.Checked = Items And Item Is Form.EventBox
                                                     Next
                                                     If Print Then Form.SettingsButton6.PerformClick() Else Valid = Run("SettingsValidation")
                                                 End Sub)
                        Return Tuple.Create(Valid, String.Join("|", Messages))
                    End Function
        Dim Caption = "mDACS Error Message: "
        ' A fully undefined sequence 5 with no items gives two dialogs: one for the missing comm
        ' item, and one listing the four aux faults, each ending in vbCr.
        Assert.Equal(Tuple.Create(Of Object, String)(False, Caption & "Flight Comms Enabled with No Data Selected" & vbCr & "Select at least 1 Comm Data Item|" &
                     Caption & "Aux Trigger Event Undefinded" & vbCr & "Timer Interval Not Set" & vbCr & "Aux Comparator Operation Undefined" & vbCr & "Aux Comparator Value Not Set" & vbCr),
                     Check(5, 0, 0D, 0, 0, False, False))
        ' A timer-less 1-shot comparator on velocity may compare with a negative value.
        Assert.Equal(Tuple.Create(Of Object, String)(True, ""), Check(7, 1, 0D, 3, -5, True, False))
        ' A negative altitude comparator value stops the print before any preview opens.
        Assert.Equal(Tuple.Create(Of Object, String)(Nothing, Caption & "Aux Comparator AGL Value cannot be negative" & vbCr), Check(4, 1, 0D, 1, -5, True, True))
    End Sub

    <Fact>
    Public Sub SettingsListingPrintsTheChosenValues()
        ShowSettingsPage()
        Dim Previews = Answering(Sub()
                                     ChooseValues()
                                     Form.LVAdjust.Value = 2
                                     Form.SettingsButton6.PerformClick()
                                 End Sub)
        ' Exactly one modal form opens, the print preview.
        Assert.Single(Previews)
        ' The listing is taken from the latest link added to the printing system, and Contains
        ' compares whole lines.
        Dim Listing = CType(Form.PrintingSystem1.Links.Last(), DevExpress.XtraPrintingLinks.RichTextBoxLink).RichTextBox.Lines
        ' 2.5 s is listed as 25 tenths, and comparator value 5 becomes 500 feet through ACV * 100.
        For Each Line In {"+1 (Pre-Launch Battery Voltage)", "+8 (Post-Flight Peak Velocity)", "(Metric Units)", "+2 (Per Hour Velocity Units)", "Disabled",
                          "Output Control Sequence = 5 (Event -> Timer -> Loop Comparator)", "Event Trigger = 2 (Drogue Deploy)", "Aux Timer = 25 (2.5 sec)",
                          "Comparator Operation = 2 (Altitude >= ACV * 100)", "Aux Comparator Value = 5 (500 feet)", "Output Control Value = 3 (Repeat Operation / 2 sec)",
                          "Data Controls = 3 (After Launch @ 0.5 sec)", "+1 (Timestamp Data Item)", "+2 (AGL Elevation Data Item)"}
            Assert.Contains(Line, Listing)
        Next
        ' Unchecked choices must not appear: the velocity item was cleared in ChooseValues.
        Assert.DoesNotContain("+2 (Pre-Launch Deployment Operations)", Listing)
        Assert.DoesNotContain("+4 (Velocity Data Item)", Listing)
    End Sub

End Class
