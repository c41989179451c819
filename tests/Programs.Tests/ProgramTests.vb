''' <summary>
''' Each program's job, through its real Form1 as it starts, then the rules the forms rest on.
''' </summary>
Public Class ProgramTests
    ''' <summary>
    ''' Pump returns as soon as its condition holds, so this is only the longest, in milliseconds,
    ''' that a waiting test can hang before its next assertion fails.
    ''' </summary>
    Private Const Wait As Integer = 5000

    <Fact>
    Public Sub CurrentOutputWritesTheValueAndShowsTheCardsRefusal()
        ' The Session constructor sends Console output to its own writer, shows the form and pumps
        ' for 50 ms, so whatever the form prints while loading is already in Printed() by the
        ' first assertion.
        Using s As New Session(New Current_Output.Form1())
            s.Find(Of TextBox)("vValue").Text = "4.5"
            s.Click("btnUpdate")
            Assert.Equal("0", s.Find(Of Label)("vChNnm").Text)
            Assert.Equal({"AO ch0 = 4.5"}, s.Printed())

            s.Find(Of TextBox)("vValue").Text = ""
            s.Click("btnUpdate")
            s.Find(Of TextBox)("vValue").Text = "25"
            s.Click("btnUpdate")
            ' The two bad inputs print nothing more; their message boxes are closed by Session's
            ' timer, which records their text in Messages in the order they close.
            Assert.Single(s.Printed())
            ' The first text is Visual Basic's own conversion error for an empty string; the
            ' second is the card refusing 25 as out of range.
            Assert.Equal({"Conversion from string """" to type 'Double' is not valid.", "The card can only output values from -10 to 10."}, s.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub VoltageOutputWritesTheValueAndShowsTheCardsRefusal()
        Using s As New Session(New Voltage_Output.Form1())
            s.Find(Of TextBox)("vValue").Text = "-2.5"
            s.Click("btnUpdate")
            Assert.Equal({"AO ch0 = -2.5"}, s.Printed())

            s.Find(Of TextBox)("vValue").Text = "x"
            s.Click("btnUpdate")
            s.Find(Of TextBox)("vValue").Text = "-25"
            s.Click("btnUpdate")
            Assert.Single(s.Printed())
            Assert.Equal({"Conversion from string ""x"" to type 'Double' is not valid.", "The card can only output values from -10 to 10."}, s.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub ContinuousWaveformGenerationOutputsASineAndARampUntilStop()
        Using s As New Session(New Continuous_Waveform_Generation.Form1())
            s.Click("btnStart")
            ' The test waits for at least three printed lines and does not check any count beyond
            ' that.
            s.Pump(Wait, Function() s.Printed().Length >= 3)
            s.Click("btnStop")
            Dim lines = s.Printed()
            Assert.All(lines, Sub(line) Assert.Equal("AO 1000 samples on ch 0,1: -5 .. 5", line))
            ' With ViewNumber at 1000, AxDGraph spreads 1000 points across its width, one per
            ' sample per channel.
            Assert.Equal(1000, s.Find(Of AxDBGRAPHLib.AxDGraph)("DGraph1").XAxis.ViewNumber)
            ' Pumping 700 ms after Stop with no new line shows that output stops with the button.
            s.Pump(700)
            Assert.Equal(lines.Length, s.Printed().Length)
            Assert.Equal(2, s.Messages.Count)

            ' closer_Tick calls this with the property grid's SelectedObject before closing the
            ' page; the delegate takes Object, so Channels is set through late binding.
            s.OnPropertyPage = Sub(task) task.Channels = "0"
            s.Click("btnSetting")
            s.Click("btnStart")
            s.Click("btnStop")
            ' Index lines.Length is the first line printed after the settings change.
            Assert.StartsWith("AO 1000 samples on ch 0: ", s.Printed()(lines.Length))
        End Using
    End Sub

    <Fact>
    Public Sub ContinuousWaveformAcquisitionListsTenScansOfFourChannelsUntilStop()
        Using s As New Session(New Continuous_Waveform_Acquisition.Form1())
            Dim list = s.Find(Of ListView)("vDataList")
            Assert.Equal({"No", "Ch 0", "Ch 1", "Ch 2", "Ch 3"}, list.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text))
            s.Click("btn_Start")
            ' The list waits for ten rows, and each row holds the scan number plus one sub-item
            ' per enabled channel.
            s.Pump(Wait, Function() list.Items.Count = 10)
            Assert.Equal(5, list.Items(9).SubItems.Count)
            Dim first = list.Items(0).SubItems(1).Text
            ' The test waits for a value in the first row to change, which shows that the rows
            ' keep refreshing while acquisition runs.
            s.Pump(Wait, Function() list.Items(0).SubItems(1).Text <> first)
            s.Click("btn_Stop")
            ' The value is taken again after Stop; it must stay the same through 700 ms of
            ' pumping.
            first = list.Items(0).SubItems(1).Text
            s.Pump(700)
            Assert.Equal(first, list.Items(0).SubItems(1).Text)
            Assert.Empty(s.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub PortOutputWritesAWholeNumber()
        Using s As New Session(New Port_Output.Form1())
            s.Find(Of TextBox)("vValue").Text = "255"
            s.Click("btnUpdate")
            Assert.Equal({"DO port0 = 255"}, s.Printed())
            s.Find(Of TextBox)("vValue").Text = "abc"
            s.Click("btnUpdate")
            s.Find(Of TextBox)("vValue").Text = "-1"
            s.Click("btnUpdate")
            Assert.Single(s.Printed())
            ' "abc" cannot convert to UInteger, and -1 overflows it, since UInteger has no
            ' negative values.
            Assert.Equal({"Conversion from string ""abc"" to type 'UInteger' is not valid.", "Arithmetic operation resulted in an overflow."}, s.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub LineOutputWritesAByte()
        Using s As New Session(New Line_Output.Form1())
            s.Find(Of TextBox)("vValue").Text = "1"
            s.Click("btnUpdate")
            Assert.Equal({"DO port0 = 1"}, s.Printed())
            s.Find(Of TextBox)("vValue").Text = "300"
            s.Click("btnUpdate")
            Assert.Single(s.Printed())
            ' 300 lies outside the Byte range of 0 to 255, so the conversion overflows and nothing
            ' is written.
            Assert.Equal({"Arithmetic operation resulted in an overflow."}, s.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub SingleShotPatternGenerationFillsASineOnLoadAndOutputsItOnStart()
        Using s As New Session(New Single_Shot_Pattern_Generation.Form1())
            Dim list = s.Find(Of ListView)("vDataList")
            Assert.Equal(10, list.Items.Count)
            Assert.Equal({"32767", "32973"}, {list.Items(0).Text, list.Items(1).Text})
            ' The sample line is printed while the form loads, before Start is clicked; Start adds
            ' exactly one more line.
            Assert.Equal({"DO 1000 samples on port 0: 0 .. 65534"}, s.Printed())
            s.Click("btnStart")
            Assert.Equal(2, s.Printed().Length)
            Assert.Equal(2, s.Messages.Count)
        End Using
    End Sub

    <Fact>
    Public Sub TCInterruptListsAnInterruptEveryIntervalUntilStop()
        Using s As New Session(New TCInterrupt.Form1())
            Dim list = s.Find(Of ListBox)("vDataList")
            s.Click("btnStart")
            ' The list waits for two interrupts, then Stop; pumping 700 ms more must add no
            ' entries.
            s.Pump(Wait, Function() list.Items.Count = 2)
            s.Click("btnStop")
            Assert.Equal({"Get interrupt", "Get interrupt"}, list.Items.Cast(Of String))
            s.Pump(700)
            Assert.Equal(2, list.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub SimpleCounterReadsAGrowingCount()
        Using s As New Session(New Simple_Counter.Form1())
            Dim list = s.Find(Of ListBox)("vDataList")
            s.Click("btnStart")
            ' The 50 ms pump gives the counter time to run before the first read.
            s.Pump(50)
            s.Click("btnRead")
            Dim first = CLng(list.Items(0))
            s.Pump(100)
            s.Click("btnRead")
            ' A single item after the second read shows that each read replaces the list's
            ' contents instead of adding to them.
            Assert.Single(list.Items)
            Assert.True(CLng(list.Items(0)) > first)
            s.Click("btnStop")
        End Using
    End Sub

    <Fact>
    Public Sub SingleShotWaveformGenerationFillsASineAndARampOnLoadAndOutputsThemOnStart()
        Using s As New Session(New Single_Shot_Waveform_Generation.Form1())
            ' The form sets the graph's view to the 2000 samples it prints while loading.
            Assert.Equal(2000, s.Find(Of AxDBGRAPHLib.AxDGraph)("DGraph1").XAxis.ViewNumber)
            Assert.Equal({"AO 2000 samples on ch 0,1: -5 .. 5"}, s.Printed())
            s.Click("btnStart")
            Assert.Equal(2, s.Printed().Length)
        End Using
    End Sub

    <Fact>
    Public Sub SingleShotWaveformAcquisitionListsTenScansOfFourChannelsOnce()
        Using s As New Session(New Single_Shot_Waveform_Acquisition.Form1())
            Dim list = s.Find(Of ListView)("vDataList")
            s.Click("btnStart")
            Assert.Equal(10, list.Items.Count)
            ' The first row is scan 0, with 0 on channel 0 and 5 on channel 2.
            Assert.Equal({"0", "0", "5"}, {list.Items(0).Text, list.Items(0).SubItems(1).Text, list.Items(0).SubItems(3).Text})
            ' Clearing the rows and pumping for 300 ms checks that a single shot adds no further
            ' rows.
            list.Items.Clear()
            s.Pump(300)
            Assert.Empty(list.Items)
        End Using
    End Sub

    <Fact>
    Public Sub SingleShotPatternAcquisitionListsTenSignedValues()
        Using s As New Session(New Single_Shot_Pattern_Acquisition.Form1())
            Dim list = s.Find(Of ListBox)("vDataList")
            s.Click("btnStart")
            Assert.Equal(10, list.Items.Count)
            ' The items are boxed Shorts, so the expected value must also be a Short for
            ' Assert.Equal to match it.
            Assert.Equal(CShort(-28663), list.Items(9))
        End Using
    End Sub

    <Fact>
    Public Sub ContinuousPatternGenerationAlternatesARampAndASine()
        Using s As New Session(New Continuous_Pattern_Generation.Form1())
            Dim list = s.Find(Of ListView)("vDataList")
            ' The list starts with the ramp (0, 66), changes to the sine (32767, 32973) after
            ' Start, and goes back to the ramp.
            Assert.Equal({"0", "66"}, {list.Items(0).Text, list.Items(1).Text})
            s.Click("btnStart")
            s.Pump(Wait, Function() list.Items(0).Text = "32767")
            Assert.Equal("32973", list.Items(1).Text)
            s.Pump(Wait, Function() list.Items(0).Text = "0")
            s.Click("btnStop")
            Assert.Equal(3, s.Printed().Length)
        End Using
    End Sub

    <Fact>
    Public Sub AChannelChangedInTheSettingsShowsOnTheNextUpdateOrStart()
        Using s As New Session(New Current_Output.Form1())
            ' The channel changed on the property page shows in the label and the printed line
            ' only at the next Update.
            s.OnPropertyPage = Sub(task) task.Channels = "3"
            s.Click("btnSetting")
            s.Find(Of TextBox)("vValue").Text = "1"
            s.Click("btnUpdate")
            Assert.Equal("3", s.Find(Of Label)("vChNnm").Text)
            Assert.Equal({"AO ch3 = 1"}, s.Printed())
        End Using
        Using s As New Session(New Single_Shot_Waveform_Acquisition.Form1())
            Dim list = s.Find(Of ListView)("vDataList")
            s.OnPropertyPage = Sub(task) task.Channels = "1,2"
            s.Click("btnSetting")
            s.Click("btnStart")
            ' After the settings change, Start rebuilds the columns, with one column per enabled
            ' channel after "No".
            Assert.Equal({"No", "Ch 1", "Ch 2"}, list.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text))
            Assert.Equal(3, list.Items(9).SubItems.Count)

            ' An empty channel list leads to exactly one message box and no other error.
            s.OnPropertyPage = Sub(task) task.Channels = ""
            s.Click("btnSetting")
            s.Click("btnStart")
            Assert.Equal({"No channel is enabled in the task."}, s.Messages)
        End Using
    End Sub
End Class
