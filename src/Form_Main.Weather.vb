' Picks an item for a selection category by first reading the current weather from igs_wx.dat in
' the ActiveSky folder found through the registry, then reading JALVOTRO.igs for numbered
' condition ranges and the items listed under that category. An item qualifies when any condition
' it references contains all four weather values, and one qualifying item is chosen at random;
' otherwise the category's slot 0 in the shared SelectionList is returned. Installation_Path and
' SelectionList come from the rest of the form. Option Strict Off is what lets the string literals
' at the airstability bounds be assigned into Integer arrays.
Option Strict Off
Option Explicit On

Partial Public Class Form_Main

    ''' <summary>
    ''' Picks an item for category index from JALVOTRO.igs whose conditions fit the current ActiveSky
    ''' weather. Returns Nothing when ASv6 is not registered, "NODATA" when igs_wx.dat is missing,
    ''' otherwise a random match or the category's default.
    ''' </summary>
    Private Function get_wx_selection(ByVal index As Integer) As String

        Dim ASv6_Installpath As String
        Dim FP As Integer
        Dim CurrentSection As String = ""
        Dim CatSelString As String = ""
        Dim ItemString As String = ""

        ' Current weather values; airstability is coded 0, 1 and 2 for LOW, NORMAL and HIGH, and
        ' any key absent from the file leaves its value at 0.
        Dim wx_airstability As Integer
        Dim wx_windspeed As Integer
        Dim wx_visibility As Integer
        Dim wx_aloftspeed As Integer

        ' Both lists are filled from slot 1, so each holds at most 500 entries.
        Dim SelectionMatches(500) As String
        Dim CurSelCat As Integer
        Dim TestLine As String
        Dim CurrentLine As String
        Dim ItemSelectionList(500) As String
        Dim ItemListIndex As Integer = 0
        Dim value_ As String
        Dim strCurrentSelection As String
        Dim arrayNumbers() As Integer

        Dim registryKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\\HiFi\\ASv6")

        ' A missing key or a missing Install_Path value yields Nothing, which callers can tell
        ' apart from the "NODATA" result for a missing weather file.
        If registryKey Is Nothing Then
            MsgBox("Cannot Find ASv6...  Wx-Influenced selections are disabled...")
            Return Nothing
        End If

        ASv6_Installpath = CStr(registryKey.GetValue("Install_Path"))
        registryKey.Close()

        If ASv6_Installpath Is Nothing Then
            MsgBox("Cannot Find ASv6...  Wx-Influenced selections are disabled...")
            Return Nothing
        End If

        ' Adds a trailing separator so file names can be appended directly.
        If (ASv6_Installpath.EndsWith("\") = False) Then ASv6_Installpath = ASv6_Installpath & "\"
        FP = FreeFile()
        ' Dir returns an empty string when no file matches the path.
        If (Dir(ASv6_Installpath & "igs_wx.dat") = "") Then
            MsgBox("ActiveSky Wx Data Not Found... Please run ActiveSky First to initialize the weather...")
            Return "NODATA"
        Else
            FileOpen(FP, ASv6_Installpath & "igs_wx.dat", OpenMode.Input)
        End If

        CurrentSection = ""

        ' Each kept line is either a "[Section]" header or a "key = value" pair; empty lines, "//"
        ' lines and lines with neither "=" nor "[" are ignored.
        Do While EOF(FP) = False
            TestLine = ""
            ItemString = ""
            strCurrentSelection = ""
            CurrentLine = LineInput(FP)
            If Len(CurrentLine) > 0 And CurrentLine.StartsWith("//") = False And (InStr(CurrentLine, "=") > 0 Or InStr(CurrentLine, "[") > 0) Then
                If CurrentLine.StartsWith("[") Then
                    ' Drops the leading "[" and cuts at "]", so "[CurrentWx]" becomes "CURRENTWX".
                    strCurrentSelection = UCase(CurrentLine.Substring(1, Len(CurrentLine) - 1))
                    strCurrentSelection = strCurrentSelection.Substring(0, InStr(strCurrentSelection, "]") - 1)
                ElseIf InStr(CurrentLine, "=") > 0 Then
                    ' Splits at the first "=" and trims only one space on each side: "WindSpeed =
                    ' 12" has "=" at position 11, giving key "WindSpeed " trimmed to "WindSpeed"
                    ' and value " 12" trimmed to "12".
                    TestLine = CurrentLine.Substring(0, InStr(CurrentLine, "=") - 1)
                    ItemString = CurrentLine.Substring(InStr(CurrentLine, "="), Len(CurrentLine) - InStr(CurrentLine, "="))
                    If TestLine.EndsWith(" ") Then TestLine = TestLine.Substring(0, Len(TestLine) - 1)
                    If ItemString.StartsWith(" ") Then ItemString = ItemString.Substring(1)
                End If
                ' The section carries over to following lines until the next header, so only pairs
                ' under CURRENTWX set the weather.
                If Len(strCurrentSelection) > 0 Then CurrentSection = strCurrentSelection
                If UCase(CurrentSection) = "CURRENTWX" Then
                    Select Case UCase(TestLine)
                        Case "WINDSPEED"
                            ' Val reads the leading numeric part, so "12kt" gives 12 and
                            ' non-numeric text gives 0.
                            wx_windspeed = CInt(Val(ItemString))
                        Case "AIRSTABILITY"
                            ' Text other than LOW, NORMAL or HIGH leaves the previous value in
                            ' place.
                            If UCase(ItemString) = "LOW" Then wx_airstability = 0
                            If UCase(ItemString) = "NORMAL" Then wx_airstability = 1
                            If UCase(ItemString) = "HIGH" Then wx_airstability = 2
                        Case "VISIBILITY"
                            wx_visibility = CInt(Val(ItemString))
                        Case "ALOFTSPEED"
                            wx_aloftspeed = CInt(Val(ItemString))
                    End Select
                End If
            End If
        Loop

        FileClose(FP)

        ' From this point on down, we'll be scanning the JALVOTRO.igs file
        FP = FreeFile()
        ' Installation_Path is joined to the file name without adding a separator.
        FileOpen(FP, Installation_Path & "JALVOTRO.igs", OpenMode.Input)

        ' Bounds are indexed by condition number; a bound key that never appears stays 0, and slot
        ' 0 is all zeros, so a reference to condition 0 matches only when every weather value is
        ' 0.
        Dim MaxAirstability(500) As Integer
        Dim MinAirstability(500) As Integer
        Dim MaxWindspeed(500) As Integer
        Dim MinWindspeed(500) As Integer
        Dim MaxVisibility(500) As Integer
        Dim MinVisibility(500) As Integer
        Dim MaxAloftSpeed(500) As Integer
        Dim MinAloftSpeed(500) As Integer
        Dim ConditionNumber As Integer = 0
        Dim wordCount As Integer
        Dim Value As String
        Dim selectionCount As Integer
        Dim thisValue As String

        Do While EOF(FP) = False
            TestLine = ""
            ItemString = ""
            strCurrentSelection = ""

            CurrentLine = LineInput(FP)
            If Len(CurrentLine) > 0 And CurrentLine.StartsWith("//") = False And (InStr(CurrentLine, "=") > 0 Or InStr(CurrentLine, "[") > 0) Then
                If CurrentLine.StartsWith("[") Then
                    strCurrentSelection = UCase(CurrentLine.Substring(1, Len(CurrentLine) - 1))
                    strCurrentSelection = strCurrentSelection.Substring(0, InStr(strCurrentSelection, "]") - 1)
                    If Len(strCurrentSelection) > 0 Then CurrentSection = strCurrentSelection
                    ' Each [Condition] header advances the number, so the first condition is 1 and
                    ' bound keys seen before any such header land in slot 0.
                    If UCase(CurrentSection) = "CONDITION" Then ConditionNumber += 1
                ElseIf InStr(CurrentLine, "=") > 0 Then
                    TestLine = CurrentLine.Substring(0, InStr(CurrentLine, "=") - 1)
                    ItemString = CurrentLine.Substring(InStr(CurrentLine, "="), Len(CurrentLine) - InStr(CurrentLine, "="))
                    If TestLine.EndsWith(" ") Then TestLine = TestLine.Substring(0, Len(TestLine) - 1)
                    If ItemString.StartsWith(" ") Then ItemString = ItemString.Substring(1)
                End If

                ' Bound keys are stored into the latest condition number whatever section they
                ' appear in.
                Select Case UCase(TestLine)
                    Case "MAXAIRSTABILITY"
                        ' The string literal is converted to Integer implicitly.
                        If UCase(ItemString) = "LOW" Then MaxAirstability(ConditionNumber) = "0"
                        If UCase(ItemString) = "NORMAL" Then MaxAirstability(ConditionNumber) = "1"
                        If UCase(ItemString) = "HIGH" Then MaxAirstability(ConditionNumber) = "2"
                    Case "MINAIRSTABILITY"
                        If UCase(ItemString) = "LOW" Then MinAirstability(ConditionNumber) = "0"
                        If UCase(ItemString) = "NORMAL" Then MinAirstability(ConditionNumber) = "1"
                        If UCase(ItemString) = "HIGH" Then MinAirstability(ConditionNumber) = "2"
                    Case "MAXWINDSPEED"
                        MaxWindspeed(ConditionNumber) = CInt(Val(ItemString))
                    Case "MINWINDSPEED"
                        MinWindspeed(ConditionNumber) = CInt(Val(ItemString))
                    Case "MAXVISIBILITY"
                        MaxVisibility(ConditionNumber) = CInt(Val(ItemString))
                    Case "MINVISIBILITY"
                        MinVisibility(ConditionNumber) = CInt(Val(ItemString))
                    Case "MAXALOFTSPEED"
                        MaxAloftSpeed(ConditionNumber) = CInt(Val(ItemString))
                    Case "MINALOFTSPEED"
                        MinAloftSpeed(ConditionNumber) = CInt(Val(ItemString))
                End Select
            End If
            ' Header and skipped lines leave TestLine empty, so only key lines act here. Items are
            ' kept only while the most recent SelectionCategory equals index, and ItemString is
            ' stored raw.
            If UCase(CurrentSection) = "SELECTION" Then
                Select Case UCase(TestLine)
                    Case "SELECTIONCATEGORY"
                        CurSelCat = CInt(Val(ItemString))
                    Case "ITEM"
                        If CurSelCat = index Then
                            ItemListIndex = ItemListIndex + 1
                            ItemSelectionList(ItemListIndex) = ItemString
                        End If
                End Select
            End If

        Loop

        FileClose(FP)

        selectionCount = 0
        ReDim arrayNumbers(500)
        For N As Integer = 1 To ItemListIndex
            ' Text before the first comma is the item value with one pair of surrounding quotes
            ' removed, and the remainder is a comma-separated list of condition numbers: for
            ' "Alpha",2,5 the comma is at position 8, giving Alpha and "2,5".
            CatSelString = ItemSelectionList(N).Substring(0, InStr(ItemSelectionList(N), ",") - 1)
            If CatSelString.StartsWith("""") Then CatSelString = CatSelString.Substring(1)
            If CatSelString.EndsWith("""") Then CatSelString = CatSelString.Substring(0, Len(CatSelString) - 1)
            thisValue = ItemSelectionList(N).Substring(InStr(ItemSelectionList(N), ","))
            wordCount = 0
            ' Splits the number list one field at a time, so "2,5" yields arrayNumbers(1) = 2 and
            ' arrayNumbers(2) = 5 with wordCount 2.
            Do While Len(thisValue) > 0
                wordCount = wordCount + 1
                ' A zero or non-numeric entry points at slot 0, not at the last item's condition.
                arrayNumbers(wordCount) = 0

                If InStr(thisValue, ",") <> 0 Then
                    Value = thisValue.Substring(0, InStr(thisValue, ",") - 1)
                    thisValue = thisValue.Substring(InStr(thisValue, ","))
                    If Val(Value) > 0 Then arrayNumbers(wordCount) = CInt(Val(Value))
                Else
                    Value = thisValue
                    If Val(Value) > 0 Then arrayNumbers(wordCount) = CInt(Val(Value))
                    thisValue = ""
                End If

            Loop
            ' Every bound check is inclusive: with wind 12, a condition with MinWindspeed 10 and
            ' MaxWindspeed 20 passes that test, and all four tests must pass.
            For m As Integer = 1 To wordCount
                If MinWindspeed(arrayNumbers(m)) <= wx_windspeed And MaxWindspeed(arrayNumbers(m)) >= wx_windspeed Then
                    If MinVisibility(arrayNumbers(m)) <= wx_visibility And MaxVisibility(arrayNumbers(m)) >= wx_visibility Then
                        If MinAirstability(arrayNumbers(m)) <= wx_airstability And MaxAirstability(arrayNumbers(m)) >= wx_airstability Then
                            If MinAloftSpeed(arrayNumbers(m)) <= wx_aloftspeed And MaxAloftSpeed(arrayNumbers(m)) >= wx_aloftspeed Then
                                selectionCount += 1
                                SelectionMatches(selectionCount) = CatSelString
                                ' Stops at the first fitting condition so an item is added once
                                ' even when several of its conditions fit.
                                Exit For
                            End If
                        End If
                    End If
                End If
            Next

        Next
        Dim r As New Random
        ' With no match the category's default in SelectionList(index, 0) is returned.
        If selectionCount < 1 Then
            value_ = SelectionList(index, 0)
        Else
            Dim rand As Integer
            ' The upper bound of Next is exclusive, so rand runs from 1 to selectionCount,
            ' matching the slots filled above.
            rand = r.Next(1, selectionCount + 1)
            value_ = SelectionMatches(rand)
        End If

        Return value_

    End Function

    ''' <summary>
    ''' Clears TextBox2 and sets tt0 checked.
    ''' </summary>
    Private Sub save_action()
        TextBox2.Text = ""
        tt0.Checked = True
    End Sub
End Class
