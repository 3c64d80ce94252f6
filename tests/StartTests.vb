''' <summary>
''' Runs Form_Main's load on a new install and checks that the selection lists, stored names and
''' label match the install's folders and current theme. The second test deletes the FS9 registry
''' key first. It then expects a not-found message, no read error, the theme still loaded and an
''' empty FS9Folder in JALVOTRO.ini.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub Start_fills_the_lists_from_the_folders_and_loads_the_current_theme()
        NewInstall()
        Using f As New Form_Main
            f.JALVOTRO_Load()
            Dim list(,) As String = Field(f, "SelectionList")
            Dim names() As String = Field(f, "SelectionNames")
            Assert.Equal({"Fair Map", "Random", "Storm Map"}, Row(list, 5))
            Assert.Equal({"Bright Few", "Random", "Thin Few"}, Row(list, 9))
            Assert.Equal({"Cool - Soft", "Random", "Warm - Soft", "Warm - Vivid"}, Row(list, 13))
            Assert.Contains("Fair Weather", Row(list, 0))
            Assert.Equal("Fair Weather", names(0))
            Assert.Equal("Fair Map", names(5))
            Assert.Equal("Fair Weather", f.lblSelectionName.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Start_without_FS9_and_its_folder_dialog_cancelled_still_loads_the_theme()
        Dim install As String = NewInstall(True)
        Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\\Microsoft\\Microsoft Games\\Flight Simulator\\9.0")
        Using box As New Messages, f As Form_Main = ShownForm()
            Assert.StartsWith("Your FS9 Folder was not found", box.Texts(0))
            Assert.DoesNotContain(box.Texts, Function(t) t.StartsWith("Error reading"))
            Assert.Equal("Fair Weather", f.lblSelectionName.Text)
            Assert.Contains("FS9Folder = """"", File.ReadAllText(install & "JALVOTRO.ini"))
        End Using
    End Sub

    ''' <summary>
    ''' Gathers row i over columns 0 to 500, skips empty strings and sorts ordinally, so the
    ''' assertions ignore the order the form filled the row in. With Fair Map, Storm Map and Random,
    ''' Random sorts between the two.
    ''' </summary>
    Private Shared Function Row(ByVal list(,) As String, ByVal i As Integer) As String()
        Dim items As New List(Of String)
        For j As Integer = 0 To 500
            If list(i, j) <> "" Then items.Add(list(i, j))
        Next
        items.Sort(StringComparer.Ordinal)
        Return items.ToArray()
    End Function
End Class
