' One test a job of the window: Form2 is shown, its boxes are filled, its button is clicked
' and the result is read back from its controls or files.
Public Class Form2Tests

    ''' <summary>
    ''' Show is needed because PerformClick raises Click only on a control that can be selected, and
    ''' a form that was never shown leaves its buttons unselectable, so the clicks below would do
    ''' nothing.
    ''' </summary>
    Private Shared Function Shown() As Form2
        Dim f As New Form2()
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub PickedFileStandsInDataFileBox()
        Using f = Shown()
            f.ListBox1.Items.Add("a.txt")
            f.ListBox1.Items.Add("b.txt")
            ' Selecting the second entry is expected to copy that entry's text into the data file
            ' box.
            f.ListBox1.SelectedIndex = 1
            Assert.Equal("b.txt", f.TextBoxDatenfile.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ConvertReadsDataFileIntoTagLines()
        Dim data = Path.GetTempFileName()
        ' The blank middle line and the trailing line break check that empty records are dropped
        ' and that the loaded text comes back upper-cased.
        File.WriteAllText(data, "Carlsen;Anand;1-0" & vbCrLf & vbCrLf & "So;Ding" & vbCrLf)
        Using f = Shown()
            f.TextBoxDatenfile.Text = data
            Dim output = Path.GetTempFileName()
            f.TextBoxOutput.Text = output
            ' Each definition line is "n:prefix", where n picks the 1-based field appended after
            ' the prefix and closed with a quote and bracket, while 0 keeps the prefix as written;
            ' "So;Ding" has no third field, so its Result line is expected as the bare prefix.
            f.TextBoxFieldDefinition.Text = "1:[White """ & vbCrLf & "3:[Result """ & vbCrLf & "0:[Event ""Club""]"
            f.ButtonLoadConvert.PerformClick()
            Assert.Equal({"CARLSEN;ANAND;1-0", "SO;DING", ""}, f.TextBox1.Lines)
            Assert.Equal({"[White ""CARLSEN""]", "[Result ""1-0""]", "[Event ""Club""]", "",
                          "[White ""SO""]", "[Result """, "[Event ""Club""]", "", ""}, f.TextBox2.Lines)
            Assert.Equal("3", f.LabelDatasets.Text)
            Assert.Equal("2", f.LabelFields.Text)
            Assert.Equal(f.TextBox2.Text, File.ReadAllText(output))
        End Using
    End Sub

    <Fact>
    Public Sub PgnConvertSkipsFieldsBeyondRecordAndEmptyLines()
        Using f = Shown()
            ' Unlike the load path above, a field number beyond the record is expected to drop the
            ' whole tag line, so "d;e" gets no White line.
            f.TextBox1.Text = "a;b;c" & vbCrLf & vbCrLf & "d;e"
            f.TextBoxFieldDefinition.Text = "3:[White """ & vbCrLf & "2:[Black """ & vbCrLf & "0:[Event """
            f.ButtonConvert.PerformClick()
            Assert.Equal({"[White ""c""]", "[Black ""b""]", "[Event """"]", "",
                          "[Black ""e""]", "[Event """"]", "", ""}, f.TextBox2.Lines)
            Assert.Equal("3", f.LabelDatasets.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PgnCleanDropsLinesStartingWithDefinition()
        Using f = Shown()
            ' Only lines beginning with the definition text, case included, are dropped; "[Ev" is
            ' shorter than "[Event", so it stays.
            f.TextBox1.Text = "[Event ""a""]" & vbCrLf & "[Ev" & vbCrLf & "[event ""b""]" & vbCrLf & "1. e4"
            f.TextBoxFieldDefinition.Text = "[Event"
            f.ButtonPgnClean.PerformClick()
            Assert.Equal({"[Ev", "[event ""b""]", "1. e4", ""}, f.TextBox2.Lines)
            Assert.Equal("4", f.LabelDatasets.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PgnAddInsertsLineOrRunningNumberAfterMatches()
        Using f = Shown()
            f.TextBox1.Text = "[Event ""a""]" & vbCrLf & "1. e4" & vbCrLf & "[Event ""b""]" & vbCrLf & "[Ev"
            f.TextBoxFieldDefinition.Text = "[Event" & vbCrLf & "[Site ""x""]"
            f.ButtonPgnAdd.PerformClick()
            Assert.Equal({"[Event ""a""]", "[Site ""x""]", "1. e4", "[Event ""b""]", "[Site ""x""]", "[Ev", ""}, f.TextBox2.Lines)
            ' The word "count" as the second definition line inserts a running Number tag instead
            ' of fixed text, counting matches from 1.
            f.TextBoxFieldDefinition.Text = "[Event" & vbCrLf & "count"
            f.ButtonPgnAdd.PerformClick()
            Assert.Equal({"[Event ""a""]", "[Number ""1""]", "1. e4", "[Event ""b""]", "[Number ""2""]", "[Ev", ""}, f.TextBox2.Lines)
        End Using
    End Sub

    <Fact>
    Public Sub ToNetGivesValuesAndFirstHalfFlags()
        Using f = Shown()
            ' Values from key;name;value triples fill the first half of each row in definition
            ' order, and the second half flags the key of the first triple; "b;q;3;a" gives b the
            ' value 3, ignores the incomplete "a" and flags b.
            f.TextBox2.Text = "a;x;1;b;y;2" & vbCrLf & vbCrLf & "c;p;7" & vbCrLf & "b;q;3;a" & vbCrLf
            f.TextBoxFieldDefinition.Text = "a" & vbCrLf & "b" & vbCrLf & "c"
            f.ButtonToNet.PerformClick()
            Assert.Equal({"1;2;0;1;0;0", "0;0;7;0;0;1", "0;3;0;0;1;0", ""}, f.TextBox3.Lines)
        End Using
    End Sub

    <Fact>
    Public Sub TabAndSeparatorChoicesSetSeparatorBox()
        Using f = Shown()
            f.RadioButton1.PerformClick()
            Assert.Equal(vbTab, f.TextBoxSeperator.Text)
            f.RadioButton2.PerformClick()
            Assert.Equal("", f.TextBoxSeperator.Text)
        End Using
    End Sub

    <Fact>
    Public Sub MeltWeighsFilledFieldsWithOffsets()
        Using f = Shown()
            f.TextBox1.Text = "3;4;7" & vbCrLf & "9;;3"
            ' The first definition line holds offsets and the second holds weights, so the row
            ' gives ((3+1)*1 + (4+0)*2 + (7+1)*1) / 4 = 5, and "9;;3" skips the empty field,
            ' giving (10*1 + 4*1) / 2 = 7.
            f.TextBoxFieldDefinition.Text = "1;0;1" & vbCrLf & "1;2;1"
            f.ButtonMelt.PerformClick()
            Assert.Equal({"5", "7", ""}, f.TextBox2.Lines)
            f.TextBox1.Text = "4;8"
            f.TextBoxFieldDefinition.Text = "0;0" & vbCrLf & "0.5;0.5"
            f.ButtonMelt.PerformClick()
            Assert.Equal({"6", ""}, f.TextBox2.Lines)
        End Using
    End Sub
End Class
