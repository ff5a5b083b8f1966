Option Explicit On

Imports System.Environment
Imports System.IO

''' <summary>
''' Validates the grid inputs and writes a .mif file with a .mid file beside it. Every grid line is
''' written as one object in the .mif and one row in the .mid, in the same loop and the same order,
''' so the row count must always match the object count.
''' </summary>
Public Class Form1

    'For setting the name of the output files
    Private Sub bttnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnBrowse.Click
        SaveFileDialog1.ShowDialog()
    End Sub

    'Writes full filename and address to txtPath
    Private Sub SaveFileDialog1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk
        ' FileOk fires only when the user accepts, so cancelling the dialog leaves the previous
        ' path in place.
        txtPath.Text = SaveFileDialog1.FileName

    End Sub

    'Main button
    Private Sub bttnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bttnStart.Click
        ' cmbType is a DropDownList set to 0 on load, so only indexes 0 and 1 reach here.
        If cmbType.SelectedIndex = 0 Then

            'Verifies that modifiers are present, present in correct range, and begins System calls if all modifiers are OK (For Lat Lon grid)

            If txtPath.Text.Equals("") Then
                txtStatus.Text = "Please choose an output file"
            ElseIf Not Path.GetFileName(txtPath.Text).Contains(".") Then
                txtStatus.Text = "Output file must have extension."
            ElseIf txtLat1.Text.Equals("") Or txtLat2.Text.Equals("") Then
                txtStatus.Text = "Please enter a Latitude for each end of the Grid"
            ElseIf txtLon1.Text.Equals("") Or txtLon2.Text.Equals("") Then
                txtStatus.Text = "Please enter a Longitude for each end of the Grid"
            ElseIf txtInt.Text.Equals("") Then
                txtStatus.Text = "Please enter an Interval for each gridline in degrees"
            ElseIf Not (IsNumeric(txtLat1.Text) And IsNumeric(txtLat2.Text)) Then
                txtStatus.Text = "Please enter Latitude as a numeric Integer"
            ElseIf Not (Val(Trim(txtLat1.Text) Mod 1 = 0) And Val(Trim(txtLat2.Text) Mod 1 = 0)) Then
                txtStatus.Text = "Please enter Latitude as a whole Integer"
            ElseIf Not (IsNumeric(txtLon1.Text) And IsNumeric(txtLon2.Text)) Then
                txtStatus.Text = "Please enter Longitude as a numeric Integer"
            ElseIf Not (Val(Trim(txtLon1.Text) Mod 1 = 0) And Val(Trim(txtLon2.Text) Mod 1 = 0)) Then
                txtStatus.Text = "Please enter Longitude as a whole Integer"
            ElseIf Not IsNumeric(txtInt.Text) Then
                txtStatus.Text = "Please enter Interval as a numeric Integer"
            ElseIf Not Val(Trim(txtInt.Text) Mod 1 = 0) Then
                txtStatus.Text = "Please enter Inteval as a whole Integer"
            ElseIf Val(Trim(txtInt.Text)) < 0 Then
                txtStatus.Text = "Interval must be positive"
            ElseIf Val(Trim(txtLat1.Text)) > 90 Or Val(Trim(txtLat2.Text)) > 90 Or Val(Trim(txtLat1.Text)) < -90 Or Val(Trim(txtLat2.Text)) < -90 Then
                txtStatus.Text = "Latitude out of valid range"
            ElseIf 60 Mod Val(Trim(txtInt.Text)) <> 0 Then
                txtStatus.Text = "Interval must be a divisor of 60"
            ElseIf cmbDatum.Text.Equals("") Then
                txtStatus.Text = "Please select a Datum"
            ElseIf Not IsNumeric(cmbDatum.Text) Then
                txtStatus.Text = "Please enter Datum as a numeric Interger"
            ElseIf Not (Val(Trim(cmbDatum.Text)) Mod 1) = 0 Then
                txtStatus.Text = "Please enter Datum as a whole Integer"
            ElseIf Val(Trim(cmbDatum.Text)) < 0 Then
                txtStatus.Text = "Datum must be positive"
            ElseIf cmbType.SelectedIndex = 0 Then
                txtStatus.Text = "All modifiers OK"
                Call beginLatLon()
            End If

        ElseIf cmbType.SelectedIndex = 1 Then

            'Verifies that modifiers are present, present in correct range, and begins System calls if all modifiers are OK (For UTM grid)

            If txtPath.Text.Equals("") Then
                txtStatus.Text = "Please choose an output file"
            ElseIf Not Path.GetFileName(txtPath.Text).Contains(".") Then
                txtStatus.Text = "Output file must have extension."
            ElseIf txtLat1.Text.Equals("") Or txtLat2.Text.Equals("") Then
                txtStatus.Text = "Please enter a Northing for each end of the Grid"
            ElseIf txtLon1.Text.Equals("") Or txtLon2.Text.Equals("") Then
                txtStatus.Text = "Please enter an Easting for each end of the Grid"
            ElseIf txtInt.Text.Equals("") Then
                txtStatus.Text = "Please enter an Interval for each gridline in meters"
            ElseIf Not (IsNumeric(txtLat1.Text) And IsNumeric(txtLat2.Text)) Then
                txtStatus.Text = "Please enter Northing as a numeric Integer"
            ElseIf Not (Val(Trim(txtLat1.Text) Mod 1000 = 0) And Val(Trim(txtLat2.Text) Mod 1000 = 0)) Then
                txtStatus.Text = "Please enter Northing as a multiple of 1000"
            ElseIf Not (IsNumeric(txtLon1.Text) And IsNumeric(txtLon2.Text)) Then
                txtStatus.Text = "Please enter Easting as a numeric Integer"
            ElseIf Not (Val(Trim(txtLon1.Text) Mod 1000 = 0) And Val(Trim(txtLon2.Text) Mod 1000 = 0)) Then
                txtStatus.Text = "Please enter Easting as a multiple of 1000"
            ElseIf Not IsNumeric(txtInt.Text) Then
                txtStatus.Text = "Please enter Interval as a numeric Integer"
            ElseIf Not Val(Trim(txtInt.Text) Mod 1 = 0) Then
                txtStatus.Text = "Please enter Inteval as a whole Integer"
            ElseIf Val(Trim(txtInt.Text)) < 0 Then
                txtStatus.Text = "Interval must be positive"
            ElseIf Val(Trim(txtLat1.Text)) > 10000000 Or Val(Trim(txtLat2.Text)) > 10000000 Or Val(Trim(txtLat1.Text)) < 2000000 Or Val(Trim(txtLat2.Text)) < 2000000 Then
                txtStatus.Text = "Northing out of valid range"
            ElseIf Val(Trim(txtLon1.Text)) > 1000000 Or Val(Trim(txtLon2.Text)) > 1000000 Or Val(Trim(txtLon1.Text)) < 200000 Or Val(Trim(txtLon2.Text)) < 200000 Then
                txtStatus.Text = "Easting out of valid range"
            ElseIf 1000 Mod Val(Trim(txtInt.Text)) <> 0 Then
                txtStatus.Text = "Interval must be a divisor of 1000"
            ElseIf cmbDatum.Text.Equals("") Then
                txtStatus.Text = "Please select a Datum"
            ElseIf Not IsNumeric(cmbDatum.Text) Then
                txtStatus.Text = "Please enter Datum as a numeric Interger"
            ElseIf Not (Val(Trim(cmbDatum.Text)) Mod 1) = 0 Then
                txtStatus.Text = "Please enter Datum as a whole Integer"
            ElseIf Val(Trim(cmbDatum.Text)) < 0 Then
                txtStatus.Text = "Datum must be positive"
            ElseIf cmbCM.Text.Equals("") Then
                txtStatus.Text = "Please choose a Central Meridian"
            ElseIf Not IsNumeric(cmbCM.Text) Then
                txtStatus.Text = "Please enter Central Meridian as a numeric Interger"
            ElseIf Not (Val(Trim(cmbCM.Text)) Mod 1) = 0 Then
                txtStatus.Text = "Please enter Central Meridian as a whole Integer"
            ElseIf cmbType.SelectedIndex = 1 Then
                txtStatus.Text = "All modifiers OK"
                Call beginUTM()
            End If

        End If

    End Sub

    'Writes .mif and .mid files for Lat Lon grid requested
    Private Sub beginLatLon()
        Dim lat1, lat2, lon1, lon2 As Double
        Dim Int, y, x As Integer
        Dim c, d As Integer
        Dim xVal, yVal, u, v, w, z As Integer
        Dim datum As String
        Dim cr As Char

        'Create IO objects for writing to output file and .mid file, closed by Using if one throws
        ' The .mid path replaces everything from the last "." onward. This relies on the check
        ' that the file name contains a ".", since LastIndexOf would return -1 and Remove would throw.
        Using outputFile As New StreamWriter(txtPath.Text), _
            midFile As New StreamWriter(txtPath.Text.Remove(txtPath.Text.LastIndexOf(".")) + ".mid")

            'Assign modifiers to variables and convert to Doubles
            If Val(Trim(txtLat1.Text)) <= Val(Trim(txtLat2.Text)) Then
                lat1 = Val(Trim(txtLat1.Text))
                lat2 = Val(Trim(txtLat2.Text))
            Else
                lat1 = Val(Trim(txtLat2.Text))
                lat2 = Val(Trim(txtLat1.Text))
            End If

            If Val(Trim(txtLon1.Text)) <= Val(Trim(txtLon2.Text)) Then
                lon1 = Val(Trim(txtLon1.Text))
                lon2 = Val(Trim(txtLon2.Text))
            Else
                lon1 = Val(Trim(txtLon2.Text))
                lon2 = Val(Trim(txtLon1.Text))
            End If

            Int = CInt(Val(Trim(txtInt.Text)))

            datum = cmbDatum.Text

            'Start writing constant portion of .mif
            outputFile.WriteLine(" Version 300 ")
            outputFile.WriteLine("Charset ""WindowsLatin1"" ")
            outputFile.WriteLine("Delimiter"",""")
            outputFile.WriteLine("CoordSys Earth Projection 1," & datum)
            outputFile.WriteLine("Columns 2")
            ' Labels must fit the Char widths declared here. The longest Lat/Lon label is about a
            ' dozen characters, and the Type values are three letters.
            outputFile.WriteLine("  Grid_value Char( 20)")
            outputFile.WriteLine("  Type       Char( 3)")
            outputFile.WriteLine("Data")

            'Set boundry conditions for looping variables
            x = CInt(((lat2 - lat1) * (60 / Int)) + 1) 'Lat Lines
            y = CInt(((lon2 - lon1) * (60 / Int)) + 1) 'Lon Lines

            c = CInt(((lat2 - lat1) * 60) + 1) 'Lat node positions
            d = CInt(((lon2 - lon1) * 60) + 1) 'Lon node positions

            'Inform the user of the progress
            txtStatus.Text = "Processing..."

            'Draw first set of lines for lat
            For yVal = 0 To (x - 1)

                'Draw array of points for every line using nested loop
                outputFile.WriteLine("Pline " & d)
                For xVal = 0 To (d - 1)
                    'outputfile -> .mif     midfile -> .mid
                    outputFile.WriteLine("   " & (lon1 + (xVal / 60)) & "   " & (lat1 + (yVal * (Int / 60))))
                Next
                'no outputfile -> .mid
                If lat1 + (yVal * (Int / 60)) >= 0 Then
                    cr = "N"
                Else
                    cr = "S"
                End If
                ' CInt rounds to nearest rather than truncating, so u can come out one above the whole
                ' degrees and v can come out negative: then v + 60 is the minutes past u - 1.
                u = CInt(Math.Abs(lat1 + (yVal * (Int / 60))))
                v = CInt(((Math.Abs(lat1 + (yVal * (Int / 60))) - u) * 60))
                If v < 0 Then v = v + 60 : u = u - 1
                ' Each row is a quoted label then the type, split by the comma declared as the
                ' Delimiter.
                midFile.WriteLine("""" & u.ToString & Chr(186) & " " & v & "' " & cr & """,""" & "Lat""")

            Next

            'Draw second set of lines for lon
            For xVal = 0 To (y - 1)

                'Draw array of points for every line using nested loop
                outputFile.WriteLine("Pline " & c)
                For yVal = 0 To (c - 1)
                    'outputfile -> .mif     midfile -> .mid
                    outputFile.WriteLine("   " & (lon1 + (xVal * (Int / 60))) & "   " & (lat1 + (yVal / 60)))
                Next
                'no outputfile -> .mid
                If lon1 + (xVal * (Int / 60)) >= 0 Then
                    cr = "E"
                Else
                    cr = "W"
                End If
                w = CInt(Math.Abs(lon1 + (xVal * (Int / 60))))
                z = CInt(((Math.Abs(lon1 + (xVal * (Int / 60))) - w) * 60))
                If z < 0 Then z = z + 60 : w = w - 1
                midFile.WriteLine("""" & w.ToString & Chr(186) & " " & z & "' " & cr & """,""" & "Lon""")

            Next

            'Close files when through
            outputFile.Close()
            midFile.Close()
        End Using

        'Notify user that task is done
        txtStatus.Text = "Process Completed"

    End Sub

    'Writes .mif and .mid files for UTM grid requested
    Private Sub beginUTM()

        Dim northing1, northing2, easting1, easting2 As Double
        Dim Int, y, x As Integer
        Dim datum, cm As String
        Dim hemi As Integer
        Dim nVal, eVal As Integer

        'Create IO objects for writing to output file and .mid file, closed by Using if one throws
        Using outputFile As New StreamWriter(txtPath.Text), _
            midFile As New StreamWriter(txtPath.Text.Remove(txtPath.Text.LastIndexOf(".")) + ".mid")

            'Assign modifiers to variables and convert to Doubles
            If Val(Trim(txtLat1.Text)) <= Val(Trim(txtLat2.Text)) Then
                northing1 = Val(Trim(txtLat1.Text))
                northing2 = Val(Trim(txtLat2.Text))
            Else
                northing1 = Val(Trim(txtLat2.Text))
                northing2 = Val(Trim(txtLat1.Text))
            End If

            If Val(Trim(txtLon1.Text)) <= Val(Trim(txtLon2.Text)) Then
                easting1 = Val(Trim(txtLon1.Text))
                easting2 = Val(Trim(txtLon2.Text))
            Else
                easting1 = Val(Trim(txtLon2.Text))
                easting2 = Val(Trim(txtLon1.Text))
            End If

            Int = CInt(Val(Trim(txtInt.Text)))

            datum = cmbDatum.Text
            cm = cmbCM.Text

            ' Southern hemisphere uses a false northing of 10000000 and northern uses 0. The form load
            ' selects S, and the list is DropDownList, so hemi is always set.
            If cmbHemi.SelectedIndex = 0 Then
                hemi = 0
            ElseIf cmbHemi.SelectedIndex = 1 Then
                hemi = 10000000
            End If

            'Start writing constant portion of .mif
            outputFile.WriteLine(" Version 300 ")
            outputFile.WriteLine("Charset ""WindowsLatin1"" ")
            outputFile.WriteLine("Delimiter"",""")
            ' Origin latitude 0, scale 0.9996 and false easting 500000 are the fixed UTM parameters.
            ' Only the datum, central meridian and false northing come from the form.
            outputFile.WriteLine("CoordSys Earth Projection 8, " & datum & ", ""m"", " & cm & ", 0, 0.9996, 500000, " & hemi.ToString)
            outputFile.WriteLine("Columns 2")
            outputFile.WriteLine("  Grid_value Char( 20)")
            ' Type is widened to 10 so that "Northing" and "Easting" fit.
            outputFile.WriteLine("  Type       Char( 10)")
            outputFile.WriteLine("Data")

            'Set boundry conditions for looping variables
            x = CInt(((northing2 - northing1) / Int) + 1) 'Northing Lines
            y = CInt(((easting2 - easting1) / Int) + 1) 'Easting Lines

            'Inform the user of the progress
            txtStatus.Text = "Processing..."

            'Draw first set of lines for Northing
            For nVal = 0 To (x - 1)

                'Next line in output file
                outputFile.WriteLine("Line " & easting1.ToString & " " & (northing1 + (Int * nVal)).ToString & " " & easting2.ToString & " " & (northing1 + (Int * nVal)).ToString)
                outputFile.WriteLine("    Pen (1,2,0)")

                'File for MapInfo box
                midFile.WriteLine("""N " & FormatNumber((northing1 + (Int * nVal)), 0) & " m"", Northing")

            Next

            'Draw second set of lines for Easting
            For eVal = 0 To (y - 1)

                'Next line in output file
                outputFile.WriteLine("Line " & (easting1 + (Int * eVal)).ToString & " " & northing1.ToString & " " & (easting1 + (Int * eVal)).ToString & " " & northing2.ToString)
                outputFile.WriteLine("    Pen (1,2,0)")

                'File for MapInfo box
                midFile.WriteLine("""E " & FormatNumber((easting1 + (Int * eVal)), 0) & " m"", Easting")

            Next

            'Close files when through
            outputFile.Close()
            midFile.Close()
        End Using

        'Notify user that task is done
        txtStatus.Text = "Process Completed"

    End Sub

    'Start up configuration
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting the index fires cmbType_SelectedIndexChanged, which applies the labels and the
        ' enabled state for Lat/Lon.
        cmbType.SelectedIndex = 0
        cmbHemi.SelectedIndex = 1
    End Sub

    'Changes labels and enables modifiers based on grid type
    Private Sub cmbType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbType.SelectedIndexChanged
        If cmbType.SelectedIndex = 0 Then
            cmbCM.Enabled = False
            cmbHemi.Enabled = False
            lblxVal.Text = "Longitude:"
            lblyVal.Text = "Latitude:"
        ElseIf cmbType.SelectedIndex = 1 Then
            cmbCM.Enabled = True
            cmbHemi.Enabled = True
            lblxVal.Text = "Easting:"
            lblyVal.Text = "Northing:"
        End If
    End Sub

    'Help button
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        MsgBox("GridSolve MapInfo Grid creation Utility" & vbNewLine & _
        "GridSolve utility will create a MapInfo Interchange File (.mif)" & vbNewLine & _
        "containing a grid matching your specifications. Choose a type" & vbNewLine & _
        "of grid, Lat/Lon or UTM. Enter your desired grid size, specifing" & vbNewLine & _
        "upper and lower values for each field. Ordering is unnessicary." & vbNewLine & _
        "For Latitude and Longitude, enter value as a whole integer" & vbNewLine & _
        "representing degrees only." & vbNewLine & _
        "For Easting and Northings, enter a whole integer representing" & vbNewLine & _
        "meters." & vbNewLine & _
        "Interval specifies how often grid lines are drawn. Enter " & vbNewLine & _
        "value as whole minutes for Lat/Lon, and whole meters for " & vbNewLine & _
        "UTM. Only values which can be divided into 60 can be used" & vbNewLine & _
        "for Lat/Lon." & vbNewLine & _
        "GridSolve created by ElvoVio)")
    End Sub

    ''' <summary>
    ''' Only the completion message is cleared when focus leaves Start. Validation messages stay
    ''' visible.
    ''' </summary>
    Private Sub bttnStart_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles bttnStart.LostFocus
        If txtStatus.Text.Equals("Process Completed") Then txtStatus.Text = ""
    End Sub
End Class
