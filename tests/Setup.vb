''' <summary>
''' Lays out what the program reads at its start, as start.sh does: a copy of the install data and
''' of the stand-ins in a temporary folder, and the registry keys that point at them.
''' </summary>
Friend Module Setup
    Friend Function RepoPath(ByVal rel As String) As String
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(dir, "stubs"))
            dir = Path.GetDirectoryName(dir.TrimEnd("/"c))
        Loop
        Return Path.Combine(dir, rel)
    End Function

    ''' <summary>
    ''' Returns the new install folder, ending in a backslash as the registry value does. When
    ''' firstRun is False the ini names the FS9 folder and the backup is in place, so the start asks
    ''' nothing and shows no message.
    ''' </summary>
    Friend Function NewInstall(Optional ByVal firstRun As Boolean = False) As String
        Dim root As String = Path.Combine(Path.GetTempPath(), "jalvotro-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(root)
        Process.Start("cp", String.Format("-a ""{0}"" ""{1}/install""", RepoPath("src/Install"), root)).WaitForExit()
        Process.Start("cp", String.Format("-a ""{0}"" ""{1}/fs9""", RepoPath("stubs/fs9"), root)).WaitForExit()
        Process.Start("cp", String.Format("-a ""{0}"" ""{1}/weather""", RepoPath("stubs/weather"), root)).WaitForExit()
        Dim install As String = root & "/install/"
        If Not firstRun Then
            File.WriteAllText(install & "JALVOTRO.ini", File.ReadAllText(install & "JALVOTRO.ini").Replace("FS9Folder = """"", "FS9Folder = """ & root & "/fs9\"""))
            Directory.CreateDirectory(install & "Original_FS9_Textures")
            File.Copy(root & "/fs9/Texture/cumulus01.bmp", install & "Original_FS9_Textures/cumulus01.bmp")
        End If
        SetKey("SOFTWARE\\DraroFen\\ASGraphics", "Install_Path", install)
        SetKey("SOFTWARE\\Microsoft\\Microsoft Games\\Flight Simulator\\9.0", "EXE Path", root & "/fs9\")
        SetKey("SOFTWARE\\HiFi\\ASv6", "Install_Path", root & "/weather\")
        Return install
    End Function

    ''' <summary>Shows the main window, whose Load runs the program's own start.</summary>
    Friend Function ShownForm() As JALVOTRO.Form_Main
        Dim f As New JALVOTRO.Form_Main
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' Mono keeps each key it has read under the very string it was opened by, so a key is written
    ''' under the string the program opens it by.
    ''' </summary>
    Friend Sub SetKey(ByVal key As String, ByVal name As String, ByVal value As String)
        Using k As RegistryKey = Registry.LocalMachine.CreateSubKey(key)
            k.SetValue(name, value)
        End Using
    End Sub

    ''' <summary>Reads a field of the form that only the form itself uses.</summary>
    Friend Function Field(ByVal form As Object, ByVal name As String) As Object
        Return form.GetType.GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form)
    End Function

    ''' <summary>Calls a method of the form that only the form itself calls.</summary>
    Friend Function Invoke(ByVal form As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return form.GetType.GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(form, args)
    End Function
End Module

''' <summary>
''' Answers the program's message boxes while a test runs and keeps their texts, and answers its
''' file dialogs with the paths queued in Files; either would otherwise wait for a click that never
''' comes; a folder dialog it cancels. It reads the text from Mono's own box form.
''' </summary>
Friend Class Messages
    Implements IDisposable
    Friend ReadOnly Texts As New List(Of String)
    Friend ReadOnly Files As New Queue(Of String)
    Private WithEvents Ticker As New Timer With {.Interval = 50, .Enabled = True}

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        For Each box As Form In Application.OpenForms.Cast(Of Form).ToArray()
            Dim text As Reflection.FieldInfo = box.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim ok As Button = Descendants(box).OfType(Of Button).FirstOrDefault(Function(b) b.Text = "Open" OrElse b.Text = "Save")
            Dim cancel As Button = Descendants(box).OfType(Of Button).FirstOrDefault(Function(b) b.Text = "Cancel")
            If text IsNot Nothing Then
                Texts.Add(CStr(text.GetValue(box)))
                box.Close()
            ElseIf ok IsNot Nothing AndAlso Files.Count > 0 AndAlso box.GetType.Assembly Is GetType(Form).Assembly Then
                Descendants(box).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Files.Dequeue()
                ok.PerformClick()
            ElseIf ok Is Nothing AndAlso cancel IsNot Nothing AndAlso box.GetType.Assembly Is GetType(Form).Assembly Then
                cancel.PerformClick()
            End If
        Next
    End Sub

    Private Shared Function Descendants(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Descendants(c)))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Dispose()
    End Sub
End Class
