' Drives the main window of Form_Main: start-up with a single-instance check, dragging the
' borderless form by its top strip, and animated switching between the group view (ThemeGroup),
' the detail view (DetailBox) and the browser (BrowseBox). The views share ThemeGroupIndex,
' SelectionNames, ActualSelections, CurrentPageNum and AutoSelect, and each transition shrinks the
' outgoing panel, restores its saved size, then grows the incoming one from 10x10. Which branch a
' transition takes depends on ThemeGroup's X position and on which panels are visible, so panel
' positions act as view state. The arrow helpers cycle ThemeGroupIndex over 0–23 in detail or
' browse view and over 0–4 in group view.
Option Strict Off
Option Explicit On

Partial Public Class Form_Main
	Public Shared Sub MF_Test(ByVal formval As System.Windows.Forms.Form)
		
	End Sub
	
	Private Sub Form_Main_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim sc As String
		sc = Command()
		' The single-instance check runs only when the command line contains neither "-AUTO" nor
		' "-CIRRUS", compared case-insensitively, so those launches may run beside an open copy.
		If Not (Len(sc) > 0 And (InStr(UCase(sc), "-AUTO") > 0 Or InStr(UCase(sc), "-CIRRUS") > 0)) Then
			'Make sure this is the only instance running.
		    Dim PrevInstance As Process = Win32Helper.GetRunningInstance(Process.GetCurrentProcess.ProcessName)
			If PrevInstance IsNot Nothing Then
				' A zero handle means the other process has no main window to bring forward, so
				' only the End below happens.
				Dim hWnd As IntPtr = PrevInstance.MainWindowHandle
				
				If Not IntPtr.Zero.Equals(hWnd) Then 'not minimized to the toolbar
					'Switch to the other main window
					Win32Helper.ShowWindow(hWnd, Win32Helper.ShowWindowCommand.Normal)
					Win32Helper.SetForegroundWindow(hWnd)
				End If
				
				'Quit this instance
                End
            End If
			
		End If
		
		
		' Reached only by the first instance or by the flagged launches, because End terminates
		' the process outright without running the rest of Load.
		JALVOTRO_Load()
		Me.Show()
		' Opacity goes to 0.6 and straight back to 1, giving a brief flash when the form is shown.
		Me.Opacity = 0.6
        Me.Opacity = 1
		
		Refresh()
	End Sub
	
	Private Sub Form_Main_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
		' The press point is stored negated, so adding it to the screen cursor position later
		' gives the form's top-left corner.
		mouse_offset = New System.Drawing.Point(-eventArgs.X, -eventArgs.Y)
	End Sub
	
	Private Sub Form_Main_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
		Dim mp As System.Drawing.Point
		
		' Dragging starts only with the left button and a press within the top 75 pixels
		' (-mouse_offset.Y < 75 means the press Y was under 75). Example: press at (30,10), cursor
		' at screen (500,300), so the form moves to (470,290).
		If eventArgs.Button = System.Windows.Forms.MouseButtons.Left And -mouse_offset.Y < 75 Then
			mp = System.Windows.Forms.Control.MousePosition
			mp.Offset(mouse_offset.X, mouse_offset.Y)
            Me.Opacity = 0.6
            Me.Location = mp
            dragging = True
		End If
		
	End Sub
	
	Private Sub Form_Main_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
		' Full opacity is restored only when a drag actually happened, so a plain click leaves
		' Opacity unchanged.
		If dragging Then
			dragging = False
            Me.Opacity = 1
        End If
	End Sub
    Public Shared Property DefInstance() As Form_Main
        Get
            ' A new form is created when none exists or the previous one was disposed, so callers
            ' always get a usable instance.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' m_InitializingDefInstance is True only while the constructor runs.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New Form_Main
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As Form_Main)
            m_vb6FormDefInstance = Value
        End Set
    End Property
	''' <summary>
	''' Switches into or out of the detail view. An X above 40 means ThemeGroup sits on the right,
	''' so it slides left and DetailBox opens. A visible BrowseBox is swapped for DetailBox.
	''' Otherwise DetailBox closes and ThemeGroup slides back right.
	''' </summary>
	Private Sub sel_action()
        Dim tsize2 As Size
        Dim tsize As Size
        proppanel.Visible = False
        savepanel.Visible = False
        optionpanel.Visible = False
		Dim btn_pos As System.Drawing.Point
		btn_pos = New System.Drawing.Point(0, 0)
		Dim dp2 As System.Drawing.Point
		dp2 = New System.Drawing.Point(0, 0)
		Dim int_dec As Integer
		Dim delta_size As Integer
		
		delta_size = 165
		Dim temp_incer As Integer = 20
		btn_pos.Y = ThemeGroup.Location.Y
        btn_pos.X = ThemeGroup.Location.X
		'animate smaller
		If btn_pos.X > temp_incer * 2 Then
			' Each step multiplies X by 0.6 and stops before passing 23. From 200: 120, 72, 43,
			' 26, then 15.6 would be at most 23, so the loop ends and X is snapped to 23.
			Do Until ThemeGroup.Location.X * 0.6 <= 23
				btn_pos.X = ThemeGroup.Location.X * 0.6
				ThemeGroup.Location = btn_pos
				ThemeGroup.Refresh()
			Loop 
            btn_pos.X = 23
            ThemeGroup.Location = btn_pos
            dp2.X = 364
            dp2.Y = 100
            DetailBox.Location = dp2
            tsize.Width = DetailBox.Size.Width
            tsize.Height = DetailBox.Size.Height
            tsize2.Width = 10
            tsize2.Height = 10
            ' Selection_Refresh fills the box before it is shrunk to 10x10 and shown.
            Selection_Refresh()
            DetailBox.Size = tsize2
            DetailBox.Visible = True
            DetailBox.Refresh()
            Preview_Refresh()
            ' Growth is by 1.4 per step until 60% of the saved width, then a snap to full size.
            ' For a width of 300: 10, 14, 20, 28, 39, 55, 77, 108, 151, 211, and 211 is at least
            ' 180.
            Do Until DetailBox.Size.Width >= tsize.Width * 0.6
                tsize2.Width = DetailBox.Size.Width * 1.4
                tsize2.Height = DetailBox.Size.Height * 1.4
                DetailBox.Size = tsize2
                DetailBox.Refresh()
            Loop
            DetailBox.Size = tsize
            DetailBox.Refresh()
        ElseIf BrowseBox.Visible Then
            tsize.Width = BrowseBox.Size.Width
            tsize.Height = BrowseBox.Size.Height
            ' Ten steps of 0.6 leave about 0.6% of the size (300 becomes about 2). The saved size
            ' is put back after hiding so the next opening starts from the real size.
            For int_dec = 1 To 10
                tsize2.Width = BrowseBox.Size.Width * 0.6
                tsize2.Height = BrowseBox.Size.Height * 0.6
                BrowseBox.Size = tsize2
                BrowseBox.Refresh()
            Next int_dec
            BrowseBox.Visible = False
            BrowseBox.Size = tsize
            dp2.X = 364
            dp2.Y = 100
            DetailBox.Location = dp2
            tsize.Width = DetailBox.Size.Width
            tsize.Height = DetailBox.Size.Height
            tsize2.Width = 10
            tsize2.Height = 10
            Selection_Refresh()
            DetailBox.Size = tsize2
            DetailBox.Visible = True
            DetailBox.Refresh()
            Preview_Refresh()
            Do Until DetailBox.Size.Width >= tsize.Width * 0.6
                tsize2.Width = DetailBox.Size.Width * 1.4
                tsize2.Height = DetailBox.Size.Height * 1.4
                DetailBox.Size = tsize2
                DetailBox.Refresh()
            Loop
            DetailBox.Size = tsize
            DetailBox.Refresh()
            Preview_Refresh()
        Else
            tsize.Width = DetailBox.Size.Width
            tsize.Height = DetailBox.Size.Height
            For int_dec = 1 To 10
                tsize2.Width = DetailBox.Size.Width * 0.6
                tsize2.Height = DetailBox.Size.Height * 0.6
                DetailBox.Size = tsize2
                DetailBox.Refresh()
            Next int_dec
            DetailBox.Visible = False
            DetailBox.Size = tsize
            btn_pos.Y = ThemeGroup.Location.Y
            ' Slides right by 1.4 per step and stops before reaching 200. From 23: 32, 45, 63, 88,
            ' 123, 172, then 240.8 would be at least 200, so X is snapped to 200.
            Do Until ThemeGroup.Location.X * 1.4 >= 200
                btn_pos.X = ThemeGroup.Location.X * 1.4
                ThemeGroup.Location = btn_pos
                ThemeGroup.Refresh()
            Loop
            btn_pos.X = 200
            ThemeGroup.Location = btn_pos
			' The group view's arrows only cycle 0–4, so a detail-view slot beyond that is not
			' kept there.
			If ThemeGroupIndex > 4 Then ThemeGroupIndex = 0
			Preview_Refresh()
			ThemeGroup.Refresh()
		End If
	End Sub
	
	Private Sub CheckBox1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
	End Sub
	
	Private Sub bp3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bp3.Click
		' Stores bn3's text as the name of the current slot. groupspec records that the choice
		' came from this button.
		SelectionNames(ThemeGroupIndex) = bn3.Text
		groupspec = True
		Preview_Refresh()
	End Sub
	
	Private Sub lblCat7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblCat7.Click
		
	End Sub
	
	''' <summary>
	''' Same three-way transition as sel_action, but with BrowseBox as the target. When DetailBox is
	''' open, control goes straight to browse_from_selection for the current slot.
	''' </summary>
	Private Sub browser_action()
        Dim tsize2 As Size
        Dim tsize As Size
        proppanel.Visible = False
        optionpanel.Visible = False
        savepanel.Visible = False
		If DetailBox.Visible = True Then
			browse_from_selection((ThemeGroupIndex))
			Exit Sub
		End If
		Dim btn_pos As System.Drawing.Point
		btn_pos = New System.Drawing.Point(0, 0)
		Dim dp2 As System.Drawing.Point
		dp2 = New System.Drawing.Point(0, 0)
		Dim int_dec As Integer
		Dim delta_size As Integer
		
		delta_size = 165
		Dim temp_incer As Integer = 20
		btn_pos.Y = ThemeGroup.Location.Y
        btn_pos.X = ThemeGroup.Location.X
		'animate smaller
		If btn_pos.X > temp_incer * 2 Then
			Do Until ThemeGroup.Location.X * 0.6 <= 23
				btn_pos.X = ThemeGroup.Location.X * 0.6
				ThemeGroup.Location = btn_pos
				ThemeGroup.Refresh()
			Loop 
            btn_pos.X = 23
            ThemeGroup.Location = btn_pos
            dp2.X = 364
            dp2.Y = 100
            ' BrowseBox opens at the same point (364,100) used for DetailBox, beside the shrunken
            ' ThemeGroup.
            BrowseBox.Location = dp2
            tsize.Width = BrowseBox.Size.Width
            tsize.Height = BrowseBox.Size.Height
            tsize2.Width = 10
            tsize2.Height = 10
            BrowseBox.Size = tsize2
            Browser_Refresh()
            BrowseBox.Visible = True
            BrowseBox.Refresh()
            Preview_Refresh()
            Do Until BrowseBox.Size.Width >= tsize.Width * 0.6
                tsize2.Width = BrowseBox.Size.Width * 1.4
                tsize2.Height = BrowseBox.Size.Height * 1.4
                BrowseBox.Size = tsize2
                BrowseBox.Refresh()
            Loop
            BrowseBox.Size = tsize
            BrowseBox.Refresh()
        ElseIf DetailBox.Visible Then
            tsize.Width = DetailBox.Size.Width
            tsize.Height = DetailBox.Size.Height
            For int_dec = 1 To 10
                tsize2.Width = DetailBox.Size.Width * 0.6
                tsize2.Height = DetailBox.Size.Height * 0.6
                DetailBox.Size = tsize2
                DetailBox.Refresh()
            Next int_dec
            DetailBox.Visible = False
            DetailBox.Size = tsize
            dp2.X = 364
            dp2.Y = 100
            BrowseBox.Location = dp2
            tsize.Width = BrowseBox.Size.Width
            tsize.Height = BrowseBox.Size.Height
            tsize2.Width = 10
            tsize2.Height = 10
            BrowseBox.Size = tsize2
            Browser_Refresh()
            BrowseBox.Visible = True
            BrowseBox.Refresh()
            Preview_Refresh()
            Do Until BrowseBox.Size.Width >= tsize.Width * 0.6
                tsize2.Width = BrowseBox.Size.Width * 1.4
                tsize2.Height = BrowseBox.Size.Height * 1.4
                BrowseBox.Size = tsize2
                BrowseBox.Refresh()
            Loop
            BrowseBox.Size = tsize
            BrowseBox.Refresh()
        Else
            tsize.Width = BrowseBox.Size.Width
            tsize.Height = BrowseBox.Size.Height
            For int_dec = 1 To 10
                tsize2.Width = BrowseBox.Size.Width * 0.6
                tsize2.Height = BrowseBox.Size.Height * 0.6
                BrowseBox.Size = tsize2
                BrowseBox.Refresh()
            Next int_dec
            BrowseBox.Visible = False
            BrowseBox.Size = tsize
            btn_pos.Y = ThemeGroup.Location.Y
            Do Until ThemeGroup.Location.X * 1.4 >= 200
                btn_pos.X = ThemeGroup.Location.X * 1.4
                ThemeGroup.Location = btn_pos
                ThemeGroup.Refresh()
            Loop
            btn_pos.X = 200
            ThemeGroup.Location = btn_pos
			' An index above 4 left by the Detail or Browse view becomes 0 on return to the group
			' view, as on the Detail path.
			If ThemeGroupIndex > 4 Then ThemeGroupIndex = 0
			Preview_Refresh()
			
		End If
	End Sub
	
	Private Sub Button98_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
	End Sub
	
	Private Sub bb5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bb5.Click
		' Opens the browser for slot 5, the one just past the group view's 0–4 range.
		browse_from_selection(5)
	End Sub
	
	Private Sub bl5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles bl5.Click
		preview_from_selection(5)
	End Sub
	
	''' <summary>
	''' Loads each page in turn through getpageselections and returns the first page whose items
	''' exactly match namestr. CurrentPageNum is changed as a side effect. If there is no match, or
	''' NumberofPages is 0, the result is the Integer default 0.
	''' </summary>
	Private Function fetch_pagenum(ByVal namestr As String) As Integer 'iterates thru all pages, returns page num of asked file
		
		Dim bi As Integer
		Dim pv As Integer
		
		CurrentPageNum = 1
		getpageselections()
		For pv = 1 To NumberofPages
			CurrentPageNum = pv
			getpageselections()
			' pageselection is read from index 1 up to pageitemcount, as getpageselections left it
			' for the current page.
			For bi = 1 To pageitemcount
				If pageselection(bi) = namestr Then
					fetch_pagenum = CurrentPageNum
					Exit Function
				End If
			Next 
		Next 
	End Function
	
	''' <summary>
	''' Opens the browser positioned on the page holding the chosen slot's name. If ThemeGroup is
	''' visible, it is collapsed first and BrowseBox grows at (20,100). Otherwise only the selection
	''' state and browser contents are refreshed.
	''' </summary>
	Private Sub browse_from_selection(ByVal index As Integer)
        Dim tsize2 As Size
        Dim tsize As Size
		Dim dp2 As System.Drawing.Point
		dp2 = New System.Drawing.Point(0, 0)
		Dim btn_pos As System.Drawing.Point
		btn_pos = New System.Drawing.Point(0, 0)
		Dim int_dec As Integer
        proppanel.Visible = False
		'Retract group size to 0
        If ThemeGroup.Visible Then
            tsize.Width = ThemeGroup.Size.Width
            tsize.Height = ThemeGroup.Size.Height
            For int_dec = 1 To 10
                tsize2.Width = ThemeGroup.Size.Width * 0.6
                tsize2.Height = ThemeGroup.Size.Height * 0.6
                ThemeGroup.Size = tsize2
                ThemeGroup.Refresh()
            Next int_dec
            ThemeGroup.Visible = False
            ThemeGroup.Size = tsize
			'restre settings
			For int_dec = 0 To 23
				' Copies the 24 saved choices back into SelectionNames. Entries that are empty,
				' "Random" or "*" are skipped, so those slots keep their current names.
				If ActualSelections(int_dec) <> "" And ActualSelections(int_dec) <> "Random" And ActualSelections(int_dec) <> "*" Then SelectionNames(int_dec) = ActualSelections(int_dec)
			Next int_dec
			'redraw the moving panel
			ThemeGroupIndex = index
			' Throws if index is outside ComboBox1's item range, since SelectedIndex rejects
			' out-of-range values.
			ComboBox1.SelectedIndex = index
			Preview_Refresh()
			' Must follow the restore and the index change, so the page lookup uses the restored
			' name of the new slot.
			CurrentPageNum = fetch_pagenum(SelectionNames(ThemeGroupIndex))
			' AutoSelect is set before Browser_Refresh so that refresh sees it as True.
			AutoSelect = True
			Browser_Refresh()
			AutoSelect = True
			'restre browse
            btn_pos.X = 20
            btn_pos.Y = 100
            BrowseBox.Location = btn_pos
            tsize = BrowseBox.Size
            tsize2.Width = 10
            tsize2.Height = 10
            BrowseBox.Size = tsize2
            BrowseBox.Visible = True
            BrowseBox.Refresh()
            Do Until BrowseBox.Size.Width >= tsize.Width * 0.6
                tsize2.Width = BrowseBox.Size.Width * 1.4
                tsize2.Height = BrowseBox.Size.Height * 1.4
                BrowseBox.Size = tsize2
                BrowseBox.Refresh()
            Loop
            BrowseBox.Size = tsize
            BrowseBox.Refresh()
            btn_pos.X = 220
            btn_pos.Y = 532
        Else
			For int_dec = 0 To 23
				If ActualSelections(int_dec) <> "" And ActualSelections(int_dec) <> "Random" And ActualSelections(int_dec) <> "*" Then SelectionNames(int_dec) = ActualSelections(int_dec)
			Next int_dec
			'redraw the moving panel
			ThemeGroupIndex = index
			ComboBox1.SelectedIndex = index
			Preview_Refresh()
			CurrentPageNum = fetch_pagenum(SelectionNames(ThemeGroupIndex))
			AutoSelect = True
			Browser_Refresh()
			AutoSelect = True
		End If
		
		
	End Sub
	
	''' <summary>
	''' Returns from the browser to the group view for the given slot. It clears AutoSelect,
	''' restores the saved choices and redraws the preview. ComboBox1 is left as it is. The panel
	''' swap happens only when BrowseBox is visible.
	''' </summary>
	Private Sub preview_from_selection(ByVal index As Integer)
		
        AutoSelect = False
        proppanel.Visible = False
		'Retract browser to 0
        Dim int_dec As Integer
        Dim tsize As Size
        Dim tsize2 As Size
		Dim dp2 As System.Drawing.Point
		dp2 = New System.Drawing.Point(0, 0)
		Dim btn_pos As System.Drawing.Point
		btn_pos = New System.Drawing.Point(0, 0)
		'restre settings
        For int_dec = 0 To 23
            If ActualSelections(int_dec) <> "" And ActualSelections(int_dec) <> "Random" And ActualSelections(int_dec) <> "*" Then SelectionNames(int_dec) = ActualSelections(int_dec)
        Next int_dec
		'redraw the moving panel
        ThemeGroupIndex = index
		Preview_Refresh()
        If BrowseBox.Visible = True Then
			'make grip disappear
            tsize.Width = BrowseBox.Size.Width
            tsize.Height = BrowseBox.Size.Height
            For int_dec = 1 To 10
                tsize2.Width = BrowseBox.Size.Width * 0.6
                tsize2.Height = BrowseBox.Size.Height * 0.6
                BrowseBox.Size = tsize2
                BrowseBox.Refresh()
            Next int_dec
            BrowseBox.Visible = False
            BrowseBox.Size = tsize
            btn_pos.X = 20
            btn_pos.Y = 100
            ' ThemeGroup reopens at (20,100), the spot where the browser stood, rather than at its
            ' slide positions of 23 or 200.
            ThemeGroup.Location = btn_pos
            tsize.Width = ThemeGroup.Size.Width
            tsize.Height = ThemeGroup.Size.Height
            tsize2.Width = 10
            tsize2.Height = 10
            ThemeGroup.Size = tsize2
            ThemeGroup.Visible = True
            ThemeGroup.Refresh()
            Do Until ThemeGroup.Size.Width >= tsize.Width * 0.6
                tsize2.Width = ThemeGroup.Size.Width * 1.4
                tsize2.Height = ThemeGroup.Size.Height * 1.4
                ThemeGroup.Size = tsize2
                ThemeGroup.Refresh()
            Loop
            ThemeGroup.Size = tsize
            ThemeGroup.Refresh()
        End If
    End Sub
	
	''' <summary>
	''' Performs the same browser-to-group swap as preview_from_selection, but leaves
	''' ThemeGroupIndex and SelectionNames untouched and shows ButtonBrowse and ButtonSelection
	''' again.
	''' </summary>
	Private Sub ButtonPreview_hold()
        AutoSelect = False
        Dim int_dec As Integer
        Dim tsize As Size
        Dim tsize2 As Size
		Dim dp2 As System.Drawing.Point
		dp2 = New System.Drawing.Point(0, 0)
		Dim btn_pos As System.Drawing.Point
		btn_pos = New System.Drawing.Point(0, 0)
        If BrowseBox.Visible = True Then
			'make grip disappear
            tsize.Width = BrowseBox.Size.Width
            tsize.Height = BrowseBox.Size.Height
            For int_dec = 1 To 10
                tsize2.Width = BrowseBox.Size.Width * 0.6
                tsize2.Height = BrowseBox.Size.Height * 0.6
                BrowseBox.Size = tsize2
                BrowseBox.Refresh()
            Next int_dec
            BrowseBox.Visible = False
            BrowseBox.Size = tsize
            btn_pos.X = 20
            btn_pos.Y = 100
            ThemeGroup.Location = btn_pos
            tsize.Width = ThemeGroup.Size.Width
            tsize.Height = ThemeGroup.Size.Height
            tsize2.Width = 10
            tsize2.Height = 10
            ThemeGroup.Size = tsize2
            ThemeGroup.Visible = True
            ThemeGroup.Refresh()
            Do Until ThemeGroup.Size.Width >= tsize.Width * 0.6
                tsize2.Width = ThemeGroup.Size.Width * 1.4
                tsize2.Height = ThemeGroup.Size.Height * 1.4
                ThemeGroup.Size = tsize2
                ThemeGroup.Refresh()
            Loop
            ThemeGroup.Size = tsize
            ThemeGroup.Refresh()
            ButtonBrowse.Visible = True
            ButtonSelection.Visible = True
        End If
    End Sub
	
	''' <summary>
	''' Opens savepanel over ThemeGroup and grows it to proppanel's size, not to its own.
	''' save_action runs while the panel is still 10x10.
	''' </summary>
	Private Sub save_butact()
		Dim tsize2 As Size
        savepanel.Location = ThemeGroup.Location
        tsize2.Width = 10
        tsize2.Height = 10
        Dim tsize As Size
		tsize = proppanel.Size
        savepanel.Size = tsize2
        savepanel.Visible = True
        savepanel.BringToFront()
        savepanel.Refresh()
        save_action()
        ' Growth continues only while both height and width are under 60% of the target, so it
        ' stops once either one reaches it. For a 200x400 target: 10, 14, 19, 27, 38, 53, 74, 104,
        ' 146 in width, and height passes 120 at 146.
        Do While savepanel.Size.Height < tsize.Height * 0.6 And savepanel.Size.Width < tsize.Width * 0.6
            tsize2.Width = tsize2.Width * 1.4
            tsize2.Height = tsize2.Height * 1.4
            savepanel.Size = tsize2
            savepanel.Refresh()
        Loop
        savepanel.Size = tsize
        savepanel.Refresh()
    End Sub

	
	
	''' <summary>
	''' Steps to the previous slot, wrapping from 0 to 23 in detail or browse view and from 0 to 4
	''' in group view.
	''' </summary>
	Private Sub small_dec()
		If DetailBox.Visible = True Or BrowseBox.Visible = True Then
			If ThemeGroupIndex = 0 Then
				ThemeGroupIndex = 23
			Else
				ThemeGroupIndex = ThemeGroupIndex - 1
			End If
			
		Else
			If ThemeGroupIndex = 0 Then
				ThemeGroupIndex = 4
			Else
				ThemeGroupIndex = ThemeGroupIndex - 1
			End If
			
		End If
		'refresh
		Preview_Refresh()
		' The page is cleared to 0 before Browser_Refresh, rather than looked up with
		' fetch_pagenum as browse_from_selection does.
		CurrentPageNum = 0
		Browser_Refresh()
	End Sub
	
	Private Sub small_inc()
		If DetailBox.Visible = True Or BrowseBox.Visible = True Then
			' Uses >= so an index already past the top also wraps to 0.
			If ThemeGroupIndex >= 23 Then
				ThemeGroupIndex = 0
			Else
				ThemeGroupIndex = ThemeGroupIndex + 1
			End If
			
		Else
			If ThemeGroupIndex >= 4 Then
				ThemeGroupIndex = 0
			Else
				ThemeGroupIndex = ThemeGroupIndex + 1
			End If
			
		End If
		'refresh
		Preview_Refresh()
		CurrentPageNum = 0
		Browser_Refresh()
	End Sub
	
End Class
