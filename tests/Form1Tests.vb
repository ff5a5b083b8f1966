''' <summary>
''' Drives the real Form1 as a person would, under Xvfb: fields are typed into, buttons clicked and
''' the dialogs that open are answered.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so every test drives its own Form1
    ''' and never sees another test's field values.
    ''' </summary>
    Private ReadOnly form As New GridSolve.Form1()
    ''' <summary>
    ''' Each instance gets a fresh, uniquely named temp folder, so AssertMistakes can require the
    ''' folder to be empty without interference from other tests.
    ''' </summary>
    Private ReadOnly folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName

    Public Sub New()
        ' The form is shown up front because the focus calls in the status test and the dialogs
        ' opened by Answer need a visible form.
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Close()
        ' The folder is deleted recursively, taking with it the grid.mif and grid.mid pairs
        ' written by the tests.
        Directory.Delete(folder, True)
    End Sub

    'Chooses the grid type and fills the fields with a grid.mif in the test's own folder
    Private Sub Fill(type As Integer, lat1 As String, lat2 As String, lon1 As String, lon2 As String, interval As String)
        form.cmbType.SelectedIndex = type
        ' The path is always grid.mif, and the tests look for grid.mid written beside it.
        form.txtPath.Text = Path.Combine(folder, "grid.mif")
        form.txtLat1.Text = lat1
        form.txtLat2.Text = lat2
        form.txtLon1.Text = lon1
        form.txtLon2.Text = lon2
        form.txtInt.Text = interval
    End Sub

    'Clicks a button that opens a modal dialog and hands the dialog to answer once it is open
    Private Sub Answer(button As Button, answer As Action(Of Form))
        ' An exception thrown inside the tick handler would surface in the modal message loop
        ' rather than in the test, so it is stored here and rethrown once the click returns.
        Dim failure As Exception = Nothing
        ' This is a WinForms timer, so it ticks on the UI thread while PerformClick is blocked
        ' inside the dialog's modal loop.
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   ' Stopping first makes the handler run only once, even if
                                   ' answering the dialog takes longer than the interval.
                                   timer.Stop()
                                   ' The dialog is taken to be the first open form that is not the
                                   ' main form, and First throws if no such form has opened by the
                                   ' tick.
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form)().First(Function(o) o IsNot form)
                                   Try
                                       answer(dialog)
                                   Catch ex As Exception
                                       failure = ex
                                       ' Closing the dialog ends its modal loop, so PerformClick
                                       ' returns and the failure can be rethrown instead of the
                                       ' test hanging.
                                       dialog.Close()
                                   End Try
                               End Sub
        timer.Start()
        button.PerformClick()
        timer.Dispose()
        If failure IsNot Nothing Then Throw failure
    End Sub

    'Checks the status message that each mistake gives, and that none of them writes a file
    Private Sub AssertMistakes(valid As Action, mistakes As Dictionary(Of String, Action))
        For Each mistake In mistakes
            ' The valid entries are restored before each mistake, so exactly one field is wrong
            ' per click, and the dictionary key is the status text that mistake must produce.
            valid()
            mistake.Value.Invoke()
            form.bttnStart.PerformClick()
            Assert.Equal(mistake.Key, form.txtStatus.Text)
        Next
        ' The folder is checked once after all the mistakes, so none of the rejected inputs may
        ' have written any file.
        Assert.Empty(Directory.GetFiles(folder))
    End Sub

    <Fact>
    Public Sub StartOpensLatLonWithHemisphereSAndUtmFieldsDisabled()
        Assert.Equal("GridSolve", form.Text)
        Assert.Equal("Lat/Lon Grid", form.cmbType.Text)
        Assert.Equal("S", form.cmbHemi.Text)
        Assert.False(form.cmbCM.Enabled)
        Assert.False(form.cmbHemi.Enabled)
    End Sub

    <Fact>
    Public Sub BrowseAcceptedFileBecomesOutputPath()
        Dim chosen As String = Path.Combine(folder, "chosen.mif")
        Answer(form.bttnBrowse, Sub(dialog)
                                    Dim controls = dialog.Controls.Cast(Of Control)()
                                    'The file name box is the one combo box that starts empty
                                    controls.OfType(Of ComboBox)().Single(Function(box) box.Text = "").Text = chosen
                                    ' Clicking Save accepts the dialog, and the chosen name should
                                    ' then appear in the output path box.
                                    controls.OfType(Of Button)().Single(Function(b) b.Text = "Save").PerformClick()
                                End Sub)
        Assert.Equal(chosen, form.txtPath.Text)
    End Sub

    <Fact>
    Public Sub TypeSwitchChangesLabelsAndEnablesUtmFields()
        form.cmbType.SelectedIndex = 1
        Assert.Equal({"Easting:", "Northing:"}, {form.lblxVal.Text, form.lblyVal.Text})
        Assert.True(form.cmbCM.Enabled And form.cmbHemi.Enabled)
        form.cmbType.SelectedIndex = 0
        Assert.Equal({"Longitude:", "Latitude:"}, {form.lblxVal.Text, form.lblyVal.Text})
        Assert.False(form.cmbCM.Enabled Or form.cmbHemi.Enabled)
    End Sub

    <Fact>
    Public Sub LatLonGridWritesMifAndLabelsEveryLineInMid()
        ' Latitudes -30 to -31 and longitudes 140 to 141 at a 15-minute interval give 5 latitude
        ' lines (31º0' up to 30º0') and 5 longitude lines, so grid.mid has 10 rows, southernmost
        ' first.
        Fill(0, "-30", "-31", "140", "141", "15")
        form.bttnStart.PerformClick()
        Assert.Equal("Process Completed", form.txtStatus.Text)
        Dim mif As String() = File.ReadAllLines(Path.Combine(folder, "grid.mif"))
        Assert.Equal("CoordSys Earth Projection 1,12", mif(3))
        Assert.Equal({"Pline 61", "   140   -31"}, {mif(8), mif(9)})
        Dim mid As String() = File.ReadAllLines(Path.Combine(folder, "grid.mid"))
        Assert.Equal({"""31º 0' S"",""Lat""", """30º 45' S"",""Lat""", """30º 30' S"",""Lat""", """30º 15' S"",""Lat""", """30º 0' S"",""Lat""",
                      """140º 0' E"",""Lon""", """140º 15' E"",""Lon""", """140º 30' E"",""Lon""", """140º 45' E"",""Lon""", """141º 0' E"",""Lon"""}, mid)
        ' Every label row in grid.mid has to match exactly one Pline in grid.mif.
        Assert.Equal(mid.Length, mif.Count(Function(line) line.StartsWith("Pline ")))
    End Sub

    <Fact>
    Public Sub UtmGridTakesFalseNorthingFromHemisphere()
        ' Northings 6000000 to 6002000 and eastings 300000 to 302000 at a 1000 m interval give 3
        ' lines each, which is why 6 rows are expected.
        Fill(1, "6002000", "6000000", "300000", "302000", "1000")
        For Each hemisphere In {"N", "S"}
            ' Both passes write the same grid.mif path, so the second pass overwrites the first
            ' before its files are read.
            form.cmbHemi.SelectedItem = hemisphere
            form.bttnStart.PerformClick()
            Assert.Equal("Process Completed", form.txtStatus.Text)
            Dim mif As String() = File.ReadAllLines(Path.Combine(folder, "grid.mif"))
            ' Only the last value, the false northing, depends on the hemisphere: 0 for N and
            ' 10000000 for S; the central meridian 141 is expected even though the test never
            ' chooses one.
            Assert.Equal("CoordSys Earth Projection 8, 12, ""m"", 141, 0, 0.9996, 500000, " & If(hemisphere = "N", "0", "10000000"), mif(3))
            Assert.Equal("Line 300000 6000000 302000 6000000", mif(8))
            Dim mid As String() = File.ReadAllLines(Path.Combine(folder, "grid.mid"))
            Assert.Equal({"""N 6,000,000 m"", Northing", """E 302,000 m"", Easting"}, {mid.First(), mid.Last()})
            Assert.Equal(6, mid.Length)
            Assert.Equal(mid.Length, mif.Count(Function(line) line.StartsWith("Line ")))
        Next
    End Sub

    <Fact>
    Public Sub HelpShowsItsMessageBox()
        Dim shown As Form = Nothing
        Answer(form.Button1, Sub(dialog)
                                 shown = dialog
                                 dialog.Close()
                             End Sub)
        ' The dialog type is checked first, so that reading the text field below targets a message
        ' box form.
        Assert.Equal("System.Windows.Forms.MessageBox+MessageBoxForm", shown.GetType().FullName)
        'Mono's message box keeps its text in this field
        Dim text As String = shown.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(shown)
        Assert.StartsWith("GridSolve MapInfo Grid creation Utility", text)
    End Sub

    <Fact>
    Public Sub StatusClearsCompletionWhenFocusLeavesStartButKeepsCheckMessages()
        Fill(0, "10", "11", "20", "21", "30")
        ' The Start button is focused first so that moving focus to the path box afterwards counts
        ' as focus leaving Start.
        form.bttnStart.Focus()
        form.bttnStart.PerformClick()
        Assert.Equal("Process Completed", form.txtStatus.Text)
        form.txtPath.Focus()
        Assert.Equal("", form.txtStatus.Text)
        ' An interval of 7 does not divide 60, so this click gives a check message, which must
        ' survive the same focus change that cleared "Process Completed".
        form.txtInt.Text = "7"
        form.bttnStart.Focus()
        form.bttnStart.PerformClick()
        form.txtPath.Focus()
        Assert.Equal("Interval must be a divisor of 60", form.txtStatus.Text)
    End Sub

    <Fact>
    Public Sub LatLonChecksNameTheMistakeAndWriteNothing()
        ' Latitudes 10 to 11 and longitudes 20 to 21 at interval 30 are valid, and each entry then
        ' breaks a single field, including a datum that is not numeric.
        AssertMistakes(Sub() Fill(0, "10", "11", "20", "21", "30"), New Dictionary(Of String, Action) From {
            {"Please choose an output file", Sub() form.txtPath.Text = ""},
            {"Output file must have extension.", Sub() form.txtPath.Text = Path.Combine(folder, "grid")},
            {"Please enter Latitude as a whole Integer", Sub() form.txtLat1.Text = "10.5"},
            {"Latitude out of valid range", Sub() form.txtLat2.Text = "91"},
            {"Interval must be a divisor of 60", Sub() form.txtInt.Text = "7"},
            {"Please enter Datum as a numeric Interger", Sub() form.cmbDatum.Text = "AGD"}})
    End Sub

    <Fact>
    Public Sub UtmChecksNameTheMistakeAndWriteNothing()
        ' Here the UTM checks are covered: a northing that is not a multiple of 1000, an easting
        ' out of range, an interval that does not divide 1000, and an empty central meridian.
        AssertMistakes(Sub() Fill(1, "6000000", "6002000", "300000", "302000", "1000"), New Dictionary(Of String, Action) From {
            {"Please choose an output file", Sub() form.txtPath.Text = ""},
            {"Please enter Northing as a multiple of 1000", Sub() form.txtLat2.Text = "6002500"},
            {"Easting out of valid range", Sub() form.txtLon1.Text = "100000"},
            {"Interval must be a divisor of 1000", Sub() form.txtInt.Text = "300"},
            {"Please choose a Central Meridian", Sub() form.cmbCM.Text = ""}})
    End Sub
End Class
