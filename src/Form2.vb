' Windows form that turns delimited text records into bracketed tag lines and related text
' outputs, driven by the lines typed into TextBoxFieldDefinition, whose meaning differs per
' button. A file picked in the dialog goes into ListBox1, and selecting it fills TextBoxDatenfile,
' which ButtonLoadConvert opens; that button shows the uppercased lines in TextBox1 and writes the
' converted text to TextBox2 and to the file named in TextBoxOutput. ButtonConvert,
' ButtonPgnClean, ButtonPgnAdd and ButtonMelt read TextBox1 and write TextBox2. ButtonToNet reads
' TextBox2 and appends to TextBox3, so it relies on an earlier step having filled TextBox2. Every
' split uses the separator in TextBoxSeperator, and long loops call DoEvents so the progress
' labels repaint.
Imports System
Imports System.IO
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO

Public Class Form2

    Private Sub FolderBrowserDialog1_HelpRequest(sender As Object, e As EventArgs) Handles FolderBrowserDialog1.HelpRequest

    End Sub

    ''' <summary>
    ''' Each confirmed choice is appended, so ListBox1 can collect several paths for later
    ''' selection.
    ''' </summary>
    Private Sub ButtonDateiauswahl_Click(sender As Object, e As EventArgs) Handles ButtonDateiauswahl.Click
        Dim dlgOpenFile As OpenFileDialog
        dlgOpenFile = New OpenFileDialog()
        dlgOpenFile.InitialDirectory = "c:\"
        dlgOpenFile.Filter = "Alle Dateien (*.*)| *.*"
        If dlgOpenFile.ShowDialog = DialogResult.OK Then
            ListBox1.Items.Add(dlgOpenFile.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Copies the selected path into TextBoxDatenfile, the box that ButtonLoadConvert and
    ''' LoadDataFile open.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        TextBoxDatenfile.Text = ListBox1.SelectedItem.ToString
    End Sub

    ''' <summary>
    ''' Each definition line has the form n:text, where n is a 1-based field number; every nonblank
    ''' record yields one output line per definition, and the whole output is built in memory and
    ''' written only after the file is read.
    ''' </summary>
    Private Sub ButtonLoadConvert_Click(sender As Object, e As EventArgs) Handles ButtonLoadConvert.Click
        TextBox2.Text = ""
        Dim FelderzahlDat As Integer
        Dim Dateisatz As Integer
        Dim FelderzahlDef As Integer
        Dim fs As FileStream
        Dim fss As FileStream
        Dim sr As StreamReader
        Dim sw As StreamWriter
        Dim txt As String
        Dim Feldteil As String
        Dim I As Integer
        Dim Feldpointer As Integer
        Dim Definitionsfelder() As String
        Dim Datenfelder() As String
        Dim Dateiinhalt As String
        Dim Definitionszeilen As String()

        ' Only the input is checked for existence; the output path is created or truncated before
        ' reading starts.
        If My.Computer.FileSystem.FileExists(TextBoxDatenfile.Text) Then
            Dim fs2 As FileStream = File.Create(TextBoxOutput.Text)
            fs2.Close()
            fs = New FileStream(TextBoxDatenfile.Text, FileMode.Open)
            sr = New StreamReader(fs)
            fss = New FileStream(TextBoxOutput.Text, FileMode.Create)
            sw = New StreamWriter(fss)
            Definitionszeilen = TextBoxFieldDefinition.Lines
            FelderzahlDef = Definitionszeilen.Length
            TextBox1.Text = ""
            Try
                ' Peek returns -1 at end of stream; Dateisatz also counts blank lines.
                Do While Not sr.Peek = -1
                    Dateisatz += 1
                    LabelDatasets.Text = Dateisatz

                    txt = sr.ReadLine()

                    ' Uppercasing comes before splitting, so TextBox1 and the converted values
                    ' both show upper case.
                    txt = txt.ToUpper
                    If txt <> "" Then

                        Feldteil += txt & vbCrLf

                        Datenfelder = Split(txt, TextBoxSeperator.Text)

                        FelderzahlDat = Datenfelder.Length


                        For I = 0 To FelderzahlDef - 1
                            ' Only the parts before the first colon and between the first and
                            ' second colon are used; text after a second colon is dropped.
                            Definitionsfelder = Split(Definitionszeilen(I), ":")
                            Feldpointer = -1
                            ' The field number string is converted numerically. Example: 3:[Event
                            ' " with record A;B;C and separator ; gives 3 > 2, pointer 2 and the
                            ' line [Event "C"]. A number above the field count, or 0, leaves the
                            ' pointer at -1.
                            If FelderzahlDat > Definitionsfelder(0) - 1 Then
                                Feldpointer = Definitionsfelder(0) - 1
                            End If

                            If (Feldpointer > -1) Then
                                Dateiinhalt = Dateiinhalt & Definitionsfelder(1) & Datenfelder(Feldpointer) & ControlChars.Quote & "]" & vbCrLf
                            End If
                            ' Without a matching field only the prefix is written, with no value
                            ' and no closing quote and bracket.
                            If (Feldpointer < 0) Then
                                Dateiinhalt += Definitionsfelder(1) & vbCrLf
                            End If
                        Next

                        ' A blank line separates the converted records.
                        Dateiinhalt += vbCrLf
                    End If
                    System.Windows.Forms.Application.DoEvents()
                Loop
                TextBox1.Text = Feldteil
                ' LabelFields shows the field count of the last nonblank record, not a maximum.
                LabelFields.Text = FelderzahlDat
                TextBox2.Text = Dateiinhalt
                sw.Write(Dateiinhalt)
            Finally
                fs.Close()
                sw.Close()
                fss.Close()
            End Try


            Beep()

        Else
            MsgBox("Diese Datei existiert nicht!")
        End If
    End Sub

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Fills TextBox1 with the file's lines unchanged, keeping blank lines and original case, and
    ''' shows the line count and the last line's field count.
    ''' </summary>
    Private Sub LoadDataFile(sender As Object, e As EventArgs)
        Dim FelderzahlDat As Integer
        Dim Dateisatz As Integer
        Dim fs As FileStream
        Dim sr As StreamReader
        Dim txt As String
        Dim Feldteil As String

        fs = New FileStream(TextBoxDatenfile.Text, FileMode.Open)
        sr = New StreamReader(fs)
        TextBox1.Text = ""
        Do While Not sr.Peek = -1
            Dateisatz += 1

            LabelDatasets.Text = Dateisatz

            txt = sr.ReadLine()

            Feldteil += txt & vbCrLf

            Dim Datenfelder As String()
            Datenfelder = Split(txt, TextBoxSeperator.Text)

            FelderzahlDat = Datenfelder.Length

            Application.DoEvents()
        Loop
        TextBox1.Text = Feldteil
        LabelFields.Text = FelderzahlDat
        fs.Close()
        sr.Close()

    End Sub

    ''' <summary>
    ''' Converts the lines already in TextBox1 with the same n:text definitions, without uppercasing
    ''' and without writing a file, but with different rules for missing fields.
    ''' </summary>
    Private Sub ButtonConvert_Click(sender As Object, e As EventArgs) Handles ButtonConvert.Click
        Dim FelderzahlDat As Integer
        Dim Dateisatz As Integer
        Dim FelderzahlDef As Integer
        Dim txt As String
        Dim I As Integer
        Dim J As Integer
        Dim Satzpointer As Integer
        Dim Definitionszeilen As String()
        Dim Datenzeilen As String()
        Dim Datenfelder() As String
        Dim Dateiinhalt As String
        Dim Felder() As String


        Definitionszeilen = TextBoxFieldDefinition.Lines
        FelderzahlDef = Definitionszeilen.Length
        Datenzeilen = TextBox1.Lines
        For J = 0 To Datenzeilen.Length - 1
            ' Blank lines are counted too, so the label matches the number of lines in TextBox1.
            Dateisatz += 1
            LabelDatasets.Text = Dateisatz
            txt = Datenzeilen(J)

            If txt <> "" Then


                Datenfelder = Split(txt, TextBoxSeperator.Text)

                FelderzahlDat = Datenfelder.Length

                For I = 0 To FelderzahlDef - 1
                    Felder = Split(Definitionszeilen(I), ":")

                    ' -2 means the field number exceeds the record's field count, and then the
                    ' definition produces no line. Example: 4:[Round " on a three-field record
                    ' gives 3 >= 4 false and is skipped.
                    Satzpointer = -2


                    ' The string is compared and assigned numerically; a field number of 0 reaches
                    ' the branch below that writes the prefix with an empty quoted value.
                    If (FelderzahlDat >= Felder(0)) Then Satzpointer = Felder(0)
                    If (Satzpointer > 0) Then
                        Dateiinhalt += Felder(1) & Datenfelder(Satzpointer - 1) & ControlChars.Quote & "]" & vbCrLf
                    End If
                    If (Satzpointer = 0) Then
                        Dateiinhalt += Felder(1) & ControlChars.Quote & "]" & vbCrLf
                    End If

                Next

                Dateiinhalt += vbCrLf
            End If
            System.Windows.Forms.Application.DoEvents()
        Next
        TextBox2.Text = Dateiinhalt
        Beep()
    End Sub

    ''' <summary>
    ''' Keeps every TextBox1 line that does not begin with the whole text of TextBoxFieldDefinition,
    ''' writes those lines to temp.tmp beside the executable and loads that file back into TextBox2.
    ''' </summary>
    Private Sub ButtonPgnClean_Click(sender As Object, e As EventArgs) Handles ButtonPgnClean.Click
        Dim FelderzahlDat As Integer
        Dim Dateisatz As Integer
        Dim FelderzahlDef As Integer
        Dim Feldteil As String
        Dim I As Integer
        Dim J As Integer
        Dim Datenzeilen As String()
        Dim uebereinstimmen As Integer
        Dim Ausgabedatei As String


        ' The file is recreated on each run, so the append-mode writer starts from an empty file.
        Ausgabedatei = Path.GetDirectoryName(Application.ExecutablePath) & "\temp.tmp"
        Dim fs As FileStream = File.Create(Ausgabedatei)
        fs.Close()
        Dim outStream As StreamWriter = New StreamWriter(Ausgabedatei, True)
        Datenzeilen = TextBox1.Lines
        FelderzahlDat = Datenzeilen.Length
        Feldteil = TextBoxFieldDefinition.Text
        FelderzahlDef = Feldteil.Length

        For J = 0 To Datenzeilen.Length - 1
            Dateisatz += 1
            ' Progress is shown and events pumped only every 1000 lines; the label then shows J+1,
            ' the lines handled so far.
            If Dateisatz = 1000 Then
                Dateisatz = 0
                LabelDatasets.Text = J + 1
                Application.DoEvents()
            End If
            ' A value of 1 marks a mismatch, which keeps the line; a line matching every prefix
            ' character stays 0 and is dropped. Example: prefix [Ev drops [Event "X"] but keeps
            ' [Site "Y"] and any line shorter than three characters.
            uebereinstimmen = 0
            For I = 0 To FelderzahlDef - 1
                If (Datenzeilen(J).Length < FelderzahlDef) Then
                    uebereinstimmen = 1
                    Exit For
                End If
                If (Datenzeilen(J)(I) <> Feldteil(I)) Then
                    uebereinstimmen = 1
                    Exit For
                End If
            Next
            If (uebereinstimmen = 1) Then
                outStream.Write(Datenzeilen(J) & vbCrLf)
            End If
        Next
        outStream.Close()
        TextBox2.Text = File.ReadAllText(Ausgabedatei)
        ' The final label shows the total number of input lines, not the number kept.
        LabelDatasets.Text = FelderzahlDat
        Beep()
    End Sub

    ''' <summary>
    ''' For each nonblank line of TextBox2, finds every name listed in TextBoxFieldDefinition among
    ''' the record's fields and appends one line to TextBox3 holding the found values followed by a
    ''' 1 or 0 flag per name.
    ''' </summary>
    Private Sub ButtonToNet_Click(sender As Object, e As EventArgs) Handles ButtonToNet.Click
        Dim FelderzahlDat As Integer
        Dim FelderzahlDef As Integer
        Dim I As Integer
        Dim J As Integer
        Dim Datenzeilen As String()
        Dim Definitionszeilen As String()
        Dim Datenfelder() As String
        Dim PositionImFeld As Integer

        Datenzeilen = TextBox2.Lines
        FelderzahlDat = Datenzeilen.Length
        Definitionszeilen = TextBoxFieldDefinition.Lines
        FelderzahlDef = Definitionszeilen.Length
        Dim uebereinstimmen As Integer
        Dim Netzdatei As String
        Dim Netzdatei2 As String
        Dim txt As String
        Dim Wert As String

        For J = 0 To FelderzahlDat - 1
            LabelDatasets2.Text = J + 1
            ' The record and each name are both uppercased, so matching ignores case.
            txt = Datenzeilen(J).ToUpper
            If txt <> "" Then

                Datenfelder = Split(txt, TextBoxSeperator.Text)
                ' Reassigning FelderzahlDat does not change the outer loop, whose end value was
                ' fixed when that For started.
                FelderzahlDat = Datenfelder.Length

                For I = 0 To FelderzahlDef - 1

                    Wert = "0"
                    uebereinstimmen = 0
                    PositionImFeld = 0
                    ' The value is taken two fields after the matched name, so a name in the
                    ' record's last two fields is not matched. When a name occurs more than once,
                    ' the last match wins.
                    For P = 0 To FelderzahlDat - 3
                        If Definitionszeilen(I).ToUpper = Datenfelder(P) Then
                            uebereinstimmen += 1
                            PositionImFeld = P
                            Wert = Datenfelder(P + 2)
                        End If
                    Next
                    ' An unmatched name contributes 0 as its value and 0 as its flag.
                    If uebereinstimmen = 0 Then

                        Netzdatei += "0" & ";"
                        If I < FelderzahlDef - 1 Then
                            Netzdatei2 += "0" & ";"
                        End If
                        If I = FelderzahlDef - 1 Then
                            Netzdatei2 += "0" & vbCrLf
                        End If
                    End If
                    ' The flag is 1 only when the last match lies in the first half of the fields,
                    ' with Int dropping the fraction. Example: names A and B with record
                    ' A;x;5;B;y;7 (six fields, half 3) put A at 0 with value 5 and flag 1, and B
                    ' at 3 with value 7 and flag 0, giving 5;7;1;0.
                    If uebereinstimmen > 0 And PositionImFeld < Int(FelderzahlDat / 2) Then
                        Netzdatei += Wert & ";"
                        If I < FelderzahlDef - 1 Then
                            Netzdatei2 += "1" & ";"
                        End If
                        If I = FelderzahlDef - 1 Then
                            Netzdatei2 += "1" & vbCrLf
                        End If
                    End If
                    If uebereinstimmen > 0 And PositionImFeld >= Int(FelderzahlDat / 2) Then
                        Netzdatei += Wert & ";"
                        If I < FelderzahlDef - 1 Then
                            Netzdatei2 += "0" & ";"
                        End If
                        If I = FelderzahlDef - 1 Then
                            Netzdatei2 += "0" & vbCrLf
                        End If
                    End If
                Next
                ' Values end with a semicolon and flags end with a line break, so the two strings
                ' join into one line; TextBox3 is only appended to here, never cleared.
                TextBox3.Text = TextBox3.Text & Netzdatei & Netzdatei2
                Netzdatei = ""
                Netzdatei2 = ""
            End If
            System.Windows.Forms.Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' Copies TextBox1 to TextBox2 and, after each line that starts with the first definition line,
    ''' inserts the second definition line, so at least two definition lines are needed.
    ''' </summary>
    Private Sub ButtonPgnAdd_Click(sender As Object, e As EventArgs) Handles ButtonPgnAdd.Click
        Dim FelderzahlDat As Integer
        Dim J As Integer
        Dim Definitionszeilen As String()
        Dim Datenzeilen As String()
        Dim Dateiinhalt As String
        Dim Feldzaehler As Integer
        Dim Feldzaehlerstring As String


        Definitionszeilen = TextBoxFieldDefinition.Lines
        Datenzeilen = TextBox1.Lines
        FelderzahlDat = Datenzeilen.Length
        Feldzaehler = 1

        For J = 0 To FelderzahlDat - 1
            LabelDatasets.Text = J + 1

            Dateiinhalt += Datenzeilen(J) & vbCrLf
            ' The length check keeps Substring from running past the end of a shorter line.
            If Datenzeilen(J).Length >= Definitionszeilen(0).Length Then

                Feldzaehlerstring = Definitionszeilen(1)
                ' The word "count" makes the inserted text a running [Number "n"] tag that starts
                ' at 1.
                If Definitionszeilen(1) = "count" Then Feldzaehlerstring = "[Number " & ControlChars.Quote & Feldzaehler & ControlChars.Quote & "]"

                If Definitionszeilen(0) = Datenzeilen(J).Substring(0, Definitionszeilen(0).Length) Then

                    Dateiinhalt += Feldzaehlerstring & vbCrLf
                    ' The counter advances only when a line is inserted, so the numbers stay
                    ' consecutive across matches.
                    Feldzaehler += 1

                End If

            End If
            System.Windows.Forms.Application.DoEvents()
        Next

        TextBox2.Text = Dateiinhalt
    End Sub

    ''' <summary>
    ''' Tab becomes the separator for every split; clearing RadioButton2 keeps the two choices
    ''' exclusive.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked Then
            TextBoxSeperator.Text = vbTab
            RadioButton2.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Sets the separator to the empty string and clears RadioButton1 so only one choice stays
    ''' active.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then
            TextBoxSeperator.Text = ""
            RadioButton1.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Reduces each TextBox1 line to a weighted mean: the first definition line holds per-column
    ''' offsets and the second per-column weights, both split with the data's separator.
    ''' </summary>
    Private Sub ButtonMelt_Click(sender As Object, e As EventArgs) Handles ButtonMelt.Click
        Dim Definitionszeilen As String()
        Dim Datenzeilen As String()
        Dim Offsetfelder() As String
        Dim Datenfelder() As String
        Dim Definitionsfelder() As String
        Dim Felderzahl As Integer
        Dim FelderzahlDat As Integer
        Dim I As Integer
        Dim J As Integer
        Dim Dateisatz As Integer
        Dim Summe As Single
        Dim dateiinhalt As String
        Dim Divisor As Single


        Definitionszeilen = TextBoxFieldDefinition.Lines
        Offsetfelder = Split(Definitionszeilen(0), TextBoxSeperator.Text)
        Definitionsfelder = Split(Definitionszeilen(1), TextBoxSeperator.Text)
        Datenzeilen = TextBox1.Lines
        FelderzahlDat = Datenzeilen.Length
        For J = 0 To FelderzahlDat - 1
            Dateisatz += 1
            LabelDatasets.Text = Dateisatz
            Datenfelder = Split(Datenzeilen(J), TextBoxSeperator.Text)
            Felderzahl = Datenfelder.Length

            Divisor = 0
            Summe = 0
            ' Blank fields are left out of both sum and divisor; columns are matched by index, so
            ' the offset and weight lists need as many entries as the widest line.
            For I = 0 To Felderzahl - 1
                If Not (Datenfelder(I) = "") Then

                    ' Example: fields 2;4 with offsets 0;1 and weights 1;3 give (2+0)*1 + (4+1)*3
                    ' = 17 over 1+3 = 4, so 4.25.
                    Summe += (CSng(Datenfelder(I)) + CSng(Offsetfelder(I))) * CSng(Definitionsfelder(I))
                    Divisor += CSng(Definitionsfelder(I))
                End If
            Next
            ' A line whose fields are all blank leaves 0/0, which as Single yields NaN rather than
            ' an error.
            dateiinhalt = dateiinhalt & (Summe / Divisor).ToString & vbCrLf
            Application.DoEvents()
        Next

        TextBox2.Text = dateiinhalt
        Beep()
    End Sub
End Class
