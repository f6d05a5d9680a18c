Option Explicit On 
Option Strict On

Imports System.Diagnostics.Process
Imports System.Runtime.InteropServices
Imports XMLSettings
Imports System.ComponentModel
Imports Microsoft.Win32
Imports ActiveLock.NET
Imports System.Threading

''' <summary>
''' Main options window that also owns the decoration windows. Load reads saved choices into the
''' check boxes and combos, drawLights turns the checked boxes of the chosen theme into one
''' DesktopDecorations window per screen position, and SaveSettings writes the choices back to the
''' XML file. Closing the window only hides it to the tray unless mExit or mIsMultipleInstance is
''' set first.
''' </summary>
Public Class frmMain

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Works out the folder holding the program, opens the settings file there, and prompts for
    ''' registration when the copy is unregistered. All of this runs before the Load event.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        Dim oApp As New AssemblyInfo

        mCodeBase = Replace(Replace(Replace(Replace(oApp.CodeBase, "file:///", ""), "/bin", ""), oApp.AsmName + ".exe", ""), "/", "\")

        ' The settings file sits beside the program and is named after the assembly with an .xml
        ' extension. Every value this form reads or writes lives under the "Settings" section.
        moXML = New Settings(oApp.AsmName, mCodeBase + oApp.AsmName + ".xml")

        ' The same registration check happens again in Load, but here it can show the registration
        ' dialog before the options window ever appears.
        If ActiveLock1.RegisteredUser = False Then
            '-- Check For Copy of software
            ShowRegistration()
        End If

    End Sub

#End Region

#Region " Standard Variables "
    Private moXML As Settings
    Private mCodeBase As String
    ''' <summary>
    ''' Set only when another copy is found. The Closing handler then lets the close go through
    ''' instead of hiding to the tray.
    ''' </summary>
    Private mIsMultipleInstance As Boolean = False
    ''' <summary>
    ''' Marks a real exit. Without it, Closing cancels the close and hides the window, so every exit
    ''' path sets this before calling Close.
    ''' </summary>
    Private mExit As Boolean = False
    ''' <summary>
    ''' Tracks whether the options window is showing. Each hide/show handler flips it and sets the
    ''' "Show/Hide Options" menu text to match.
    ''' </summary>
    Private mFormIsVisible As Boolean = True
    ''' <summary>
    ''' One-shot flag, so the Paint handler scans the command line for -min only on the first paint.
    ''' </summary>
    Private mStartMin As Boolean = False
    ''' <summary>
    ''' Gap in pixels between decorations. drawLights reloads it from NumericUpDown1, and it sets
    ''' both the window count and each x position.
    ''' </summary>
    Private mSpacing As Integer = 100
    ''' <summary>
    ''' Scale factor passed to ResizeBitmap. Values from 0.5 up to 1.0 are chosen from ComboBox2.
    ''' </summary>
    Private mSize As Double = 0.75
    ''' <summary>
    ''' Resource base names of the checked items, filled from index 0 by drawLights. Only the first
    ''' mTypesOfLights entries are current.
    ''' </summary>
    Private mLights(10) As String
    Private mTypesOfLights As Integer = 0
    Private mRectWorkArea As Rectangle
    ''' <summary>
    ''' Number of decoration windows. It is also the loop bound in drawLights, clearLights and
    ''' TrackBar1_Scroll, so it must match the windows actually created.
    ''' </summary>
    Private mNumLights As Integer
    ''' <summary>
    ''' One window per position. ReDim gives mNumLights + 1 slots, but only indexes 0 to mNumLights
    ''' - 1 are ever filled.
    ''' </summary>
    Private mDesktopDecorations() As DesktopDecorations
    ''' <summary>
    ''' The group box of the current theme, set by setOptionNames. drawLights reads its check boxes.
    ''' </summary>
    Private SelectedControlBox As GroupBox

#End Region
#Region " Standard Enumerations "
#End Region
#Region " Standard Constants "
#End Region

#Region "API"
    Private Declare Function SetProcessWorkingSetSize Lib "kernel32.dll" (ByVal hProcess As IntPtr, ByVal dwMinimumWorkingSetSize As Int32, ByVal dwMaximumWorkingSetSize As Int32) As Int32

    Private Function SaveMemory() As Integer
        ' Passing -1 for both sizes asks Windows to trim as many pages as it can from this
        ' process's working set. The result is nonzero on success. It is called after the window
        ' hides or shows to shrink reported memory use.
        Return SetProcessWorkingSetSize(GetCurrentProcess.Handle, -1, -1)
    End Function
#End Region

#Region " Standard Procedures "

    ' shut down the program if it is already running
    Private Sub stopProgram()
        ' The list includes this process itself, so exactly one match means this is the only copy.
        ' A count of zero, as when the program runs under another executable name, also takes the
        ' branch below.
        Dim arr() As Process = GetProcessesByName("DESKDEC")

        If arr.Length <> 1 Then
            MessageBox.Show("Desktop Decorations is already running, double click the icon in the system tray to open it.")
            ' Both flags are set before Close, so the Closing handler lets this window actually
            ' close rather than hiding it.
            mIsMultipleInstance = True
            mExit = True
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Order matters here. The duplicate check runs first, then controls are loaded according to
    ''' registration state, then the trial-expiry exit, the layout, and finally the decorations are
    ''' drawn from the loaded settings.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkDualMonitors.Visible = False
        ' stop program if it is running already.
        stopProgram()
        If ActiveLock1.RegisteredUser Then
            ' Registered users get every option enabled before the saved states are applied.
            ' Otherwise readXML would restore checks on boxes that stay disabled.
            mnuContextRegistration.Visible = False
            'make sure that all of the selections are enabled
            disableTrial()
            'read the xml document check boxes
            readXML()
        ElseIf Not ActiveLock1.RegisteredUser Then
            'Read xml file Trail
            trialXml()
            'make sure that only the trial options are enabled
            enableTrial()
            'This makes sure that for a trial, if a user choose the red & blue lights will be drawn onto the screen.
            defaultSettings()
            ' Forcing theme index 5 raises ComboBox3_SelectedIndexChanged, which shows the Lights
            ' group and enables the style combo and Apply for the trial.
            hideOptions()
            ComboBox3.SelectedIndex = 5
            Lights.Visible = True
        End If
        ' A trial older than seven days closes here even if the constructor's registration dialog
        ' was dismissed.
        If Not ActiveLock1.RegisteredUser And ActiveLock1.UsedDays > 7 Then
            mExit = True
            stopProgram()
            Me.Close()
        End If
        designForm()



        ' Resize the decorations based on the work area of the primary
        ' screen, so they don't get too large on a 1600x1200 screen.
        mRectWorkArea = System.Windows.Forms.Screen.GetWorkingArea(mRectWorkArea)
        ' The division yields a Double, and CInt rounds it to the nearest integer (ties to even).
        ' Example: a 1280-pixel-wide work area with the starting spacing of 100 gives 1270 / 100 =
        ' 12.7, so 13 windows.
        mNumLights = CInt((mRectWorkArea.Width - 10) / mSpacing)
        ReDim mDesktopDecorations(mNumLights)
        ' drawLights recomputes the spacing and count from NumericUpDown1, so the values worked
        ' out just above are usually replaced.
        drawLights()
        ' Both menu items carry the shown/hidden state in their text. mnuLights_Click and
        ' mnuHideShow_Click test that exact string, so it must stay "Hide Decorations" or "Show
        ' Decorations".
        mnuHideShow.Text = "Hide Decorations"
        mnuLights.Text = "Hide Decorations"
        SaveMemory()
    End Sub

    ''' <summary>
    ''' Puts the trial into its starting view. Selecting index 5 fires the theme-change handler,
    ''' which makes the Lights group visible and enables Apply.
    ''' </summary>
    Private Sub defaultSettings()
        Lights.Left = 16
        Lights.Top = 56
        hideOptions()
        ComboBox3.SelectedIndex = 5
        Lights.Visible = True
    End Sub

    ''' <summary>
    ''' Gives the form a fixed size and stacks all six theme groups at the same spot (16, 56).
    ''' Visibility alone then decides which group the user sees.
    ''' </summary>
    Private Sub designForm()
        Me.Height = 456
        LinkLabel1.Left = 8
        LinkLabel1.Top = 376
        Button1.Left = 264
        Button1.Top = 368
        btnApply.Left = 368
        btnApply.Top = 368
        TabControl1.Height = 288

        Lights.Left = 16
        Lights.Top = 56
        Valentines.Left = 16
        Valentines.Top = 56
        Easter.Left = 16
        Easter.Top = 56
        FourthofJuly.Left = 16
        FourthofJuly.Top = 56
        Thanksgiving.Left = 16
        Thanksgiving.Top = 56
        Christmas.Left = 16
        Christmas.Top = 56
    End Sub

    ' This sub chooses the options by checking which theme is selected
    Private Sub setOptionNames()
        ' Maps the theme combo index to its group box. Any other index, such as -1 with nothing
        ' selected, leaves SelectedControlBox unchanged, and that is Nothing before the first
        ' successful call.
        Select Case ComboBox3.SelectedIndex
            Case 0
                SelectedControlBox = Valentines
            Case 1
                SelectedControlBox = Easter
            Case 2
                SelectedControlBox = FourthofJuly
            Case 3
                SelectedControlBox = Thanksgiving
            Case 4
                SelectedControlBox = Christmas
            Case 5
                SelectedControlBox = Lights
        End Select

    End Sub

    Private Sub applyDisable()
        btnApply.Enabled = False
    End Sub

    Private Sub styleDisable()
        ComboBox1.Enabled = False
    End Sub

    ' This method draws the decorations on the windows desktop
    Private Sub drawLights()
        chkDualMonitors.Visible = False
        'define xpclassic 
        Dim xpclassic As String
        ' if classic then no effect
        If InStr(ComboBox1.Text, "Classic") > 0 Then
            xpclassic = ""
        Else
            ' if XP then bring in effect to picture
            xpclassic = ComboBox1.Text.Substring(0, ComboBox1.Text.IndexOf(" "c))
        End If

        'default select control box to lights 
        mTypesOfLights = 0
        ' The count restarts at zero on every draw, so names from an earlier draw are overwritten,
        ' not appended.
        setOptionNames()
        Dim mItem As CheckBox
        ' Every child of the theme group is treated as a CheckBox. Any other control type placed
        ' in a group would raise an InvalidCastException here.
        For Each mItem In SelectedControlBox.Controls
            If mItem.Checked Then
                'remove the space from the file name, because the file name must not have spaces
                mLights(mTypesOfLights) = mItem.Text.Replace(" ", "") + xpclassic
                mTypesOfLights = mTypesOfLights + 1
            End If
        Next

        ' Index 0 gives half size, 1 two thirds, 2 three quarters, and 3 full size. Full size
        ' skips resizing in ResizeBitmap.
        Select Case ComboBox2.SelectedIndex
            Case 0
                mSize = 0.5
            Case 1
                mSize = 0.66666667
            Case 2
                mSize = 0.75
            Case 3
                mSize = 1.0
        End Select

        ' With dual monitors off, the window count follows the spacing spinner. Example: a
        ' 1280-wide work area and a spacing of 50 gives 1270 / 50 = 25.4, so 25 windows.
        If chkDualMonitors.Checked = False Then
            mSpacing = CInt(NumericUpDown1.Value)
            mNumLights = CInt((mRectWorkArea.Width - 10) / mSpacing)
            ReDim mDesktopDecorations(mNumLights)
        End If

        ' With nothing checked, the user is warned and no windows are made. mNumLights and the
        ' array have already been reset, so clearLights later finds only empty slots.
        If mTypesOfLights = 0 Then
            MessageBox.Show("Please choose at least 1 option.", "No Decorations Selected", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        For i As Integer = 0 To mNumLights - 1


            ' Create an array of lights
            mDesktopDecorations(i) = New DesktopDecorations
            With mDesktopDecorations(i)
                ' i Mod mTypesOfLights cycles through the checked names. With three names, windows
                ' 0, 1, 2 and 3 use names 0, 1, 2 and 0. The bitmap is an embedded resource
                ' located through this form's type, scaled by mSize, and passed with a fixed gray
                ' colour.
                .SetBackgroundBitmap(ResizeBitmap(New System.Drawing.Bitmap(Me.GetType, mLights(i Mod mTypesOfLights) + ".bmp"), mSize), _
                    System.Drawing.Color.FromArgb(200, 200, 200))
                ' The track bar value is divided by 20. The default of 17 gives an opacity of
                ' 0.85.
                .Opacity = TrackBar1.Value / 20
                ' Each window sits at i * spacing + 10. With a spacing of 100, windows start at x
                ' = 10, 110, 210 and so on.
                .Show(i * mSpacing + 10)
            End With
        Next
    End Sub

    ' Save the settings to the xml file
    Private Sub SaveSettings()
        ' Checked is stored through CInt, so True is saved as -1 and False as 0. readXML and
        ' trialXml turn any nonzero value back into checked. Key names here must match theirs
        ' exactly.
        moXML.SaveSettingInt("Settings", "Red", CInt(CheckBox1.Checked))
        moXML.SaveSettingInt("Settings", "Blue", CInt(CheckBox2.Checked))
        moXML.SaveSettingInt("Settings", "Green", CInt(CheckBox3.Checked))
        moXML.SaveSettingInt("Settings", "Yellow", CInt(CheckBox4.Checked))
        moXML.SaveSettingInt("Settings", "Orange", CInt(CheckBox5.Checked))
        moXML.SaveSettingInt("Settings", "Purple", CInt(CheckBox6.Checked))
        moXML.SaveSettingInt("Settings", "Set", ComboBox1.SelectedIndex)
        moXML.SaveSettingInt("Settings", "Size", ComboBox2.SelectedIndex)
        moXML.SaveSettingInt("Settings", "Theme", ComboBox3.SelectedIndex)
        moXML.SaveSettingInt("Settings", "Opacity", TrackBar1.Value)
        ' Spacing is written as text but read back with GetSettingInt. The text must therefore
        ' stay a whole number the settings class can parse.
        moXML.SaveSettingStr("Settings", "Spacing", CStr(NumericUpDown1.Value))
        'Save xml file for Valentine
        moXML.SaveSettingInt("Settings", "Hearts", CInt(CheckBox12.Checked))
        moXML.SaveSettingInt("Settings", "Cupid", CInt(CheckBox11.Checked))
        moXML.SaveSettingInt("Settings", "Candy", CInt(CheckBox10.Checked))
        moXML.SaveSettingInt("Settings", "Two Hearts", CInt(CheckBox7.Checked))
        moXML.SaveSettingInt("Settings", "Rose", CInt(CheckBox31.Checked))
        moXML.SaveSettingInt("Settings", "Heart with Arrow", CInt(CheckBox32.Checked))
        'Save xml file for Easter
        moXML.SaveSettingInt("Settings", "Pink Egg", CInt(CheckBox18.Checked))
        moXML.SaveSettingInt("Settings", "2 Eggs", CInt(CheckBox17.Checked))
        moXML.SaveSettingInt("Settings", "Blue Egg", CInt(CheckBox16.Checked))
        moXML.SaveSettingInt("Settings", "Lily", CInt(CheckBox15.Checked))
        'Save xml file for Fourth of July
        moXML.SaveSettingInt("Settings", "Fireworks", CInt(CheckBox20.Checked))
        moXML.SaveSettingInt("Settings", "Flags", CInt(CheckBox19.Checked))
        moXML.SaveSettingInt("Settings", "13 Colonies", CInt(CheckBox14.Checked))
        moXML.SaveSettingInt("Settings", "Fourth of July", CInt(CheckBox13.Checked))
        moXML.SaveSettingInt("Settings", "Yellow Firework", CInt(CheckBox21.Checked))
        moXML.SaveSettingInt("Settings", "Blue Firework", CInt(CheckBox34.Checked))
        'Save xml file for Thanksgiving
        moXML.SaveSettingInt("Settings", "Turkey", CInt(CheckBox24.Checked))
        moXML.SaveSettingInt("Settings", "Center Piece", CInt(CheckBox23.Checked))
        moXML.SaveSettingInt("Settings", "Indian", CInt(CheckBox22.Checked))
        moXML.SaveSettingInt("Settings", "Pilgrim", CInt(CheckBox9.Checked))
        moXML.SaveSettingInt("Settings", "Leaf", CInt(CheckBox8.Checked))
        moXML.SaveSettingInt("Settings", "Pumpkin", CInt(CheckBox33.Checked))
        'Save xml file for Christmas
        moXML.SaveSettingInt("Settings", "Gold Silver Bell", CInt(CheckBox25.Checked))
        moXML.SaveSettingInt("Settings", "Red Lights", CInt(CheckBox28.Checked))
        moXML.SaveSettingInt("Settings", "Gold Bells", CInt(CheckBox27.Checked))
        moXML.SaveSettingInt("Settings", "Gold Bells With Bow", CInt(CheckBox26.Checked))
        moXML.SaveSettingInt("Settings", "Green Lights", CInt(CheckBox29.Checked))
        moXML.SaveSettingInt("Settings", "Candy Canes", CInt(CheckBox30.Checked))
        'Save xml file for Easter
        moXML.SaveSettingInt("Settings", "Yellow Egg", CInt(CheckBox35.Checked))
        moXML.SaveSettingInt("Settings", "Bunny", CInt(CheckBox36.Checked))
    End Sub

    ' clear any lights that have already been created
    Private Sub clearLights()
        ' The loop uses mNumLights, so it must run before anything changes that count. Otherwise
        ' windows beyond the new count would stay on screen. Each window is hidden, closed and
        ' released, and empty slots are skipped.
        For i As Integer = 0 To mNumLights - 1

            If Not (mDesktopDecorations(i) Is Nothing) Then
                mDesktopDecorations(i).Hide()
                mDesktopDecorations(i).Close()
                mDesktopDecorations(i) = Nothing

            End If
        Next
    End Sub


#End Region

#Region " Standard Functions "


#End Region

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        ' Old windows are removed before new ones are drawn. Drawing alone would leave the
        ' previous set on screen underneath.
        clearLights()
        drawLights()
        mnuHideShow.Text = "Hide Decorations"
        mnuLights.Text = "Hide Decorations"
        ' Creates a new thread
        Dim myThread As New Thread(Sub() Invoke(New MethodInvoker(AddressOf SaveSettings)))
        myThread.IsBackground = True
        myThread.Start()
        ' Saves the settings
        SaveSettings()
    End Sub

    ' allows a user to click the menu item to see the information about the software
    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        About()
    End Sub

    ' show the about form
    Private Sub About()

        Try
            ' The about box is shown modally, so disposal waits until the user closes it. Any
            ' error is shown using the VB Err object's description.
            Dim oTestFrm As New frmAbout

            oTestFrm.ShowDialog(Me)
            oTestFrm.Dispose()
            oTestFrm = Nothing

        Catch
            MessageBox.Show(Err.Description)
        End Try

    End Sub

    ' exit the software
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        ' Setting mExit first makes the Closing handler let the window close instead of hiding it
        ' to the tray.
        mExit = True
        Me.Close()
        ' saves settings when program closes
        SaveSettings()
    End Sub

    Private Sub terminate()
        mExit = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' For an unregistered copy, a last-run date later than now closes the program. Past seven
    ''' days, the registration dialog is shown and the program exits if the copy is still
    ''' unregistered. Otherwise the dialog is just offered. A registered copy only gets a thank-you
    ''' message. Any exception is swallowed.
    ''' </summary>
    Private Sub ShowRegistration()

        Try
            If Not ActiveLock1.RegisteredUser Then

                If ActiveLock1.LastRunDate > Now Then
                    MsgBox("This trial program has detected the clock has been changed backwards and will now exit.")
                    Me.Close()
                ElseIf ActiveLock1.UsedDays > 7 Then
                    Dim oTestFrm As New frmRegister()

                    oTestFrm.ShowDialog(Me)
                    oTestFrm.Dispose()
                    oTestFrm = Nothing
                    If Not ActiveLock1.RegisteredUser Then
                        MessageBox.Show("Your 7 day evaluation period has expired!")
                        terminate()
                    End If

                Else
                    Dim oTestFrm As New frmRegister()

                    oTestFrm.ShowDialog(Me)
                    oTestFrm.Dispose()
                    oTestFrm = Nothing
                End If
            Else
                MessageBox.Show("Thank your for registering this copy of Desktop Decorations.")
            End If

        Catch
        End Try
    End Sub

    ' allow a user to show the registration screen
    Private Sub mnuRegistration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRegistration.Click
        ShowRegistration()
    End Sub


    ' when the form is closed this code will hide it to the tray instead
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing
        ' A normal close of the visible window is turned into hide-to-tray. Setting e.Cancel keeps
        ' the process alive. A second instance, an explicit exit, or a close while already hidden
        ' lets the close proceed.
        Try

            If mIsMultipleInstance = False Then
                If mFormIsVisible And Not mExit Then
                    Me.Hide()
                    mnuVisible.Text = "Show Options"
                    mFormIsVisible = Not mFormIsVisible
                    SaveMemory()
                    e.Cancel = True
                End If
            End If
        Catch
        End Try
    End Sub

    ' on the first paint, hide the options form when started with -min
    Private Sub frmMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Paint fires many times, but mStartMin limits the command-line scan to the first paint.
        ' Args index 0 is the program path, so the scan starts at 1. The trimmed, lower-cased
        ' compare makes " -MIN" match too.
        If Not mStartMin Then
            Dim args() As String = Environment.GetCommandLineArgs()
            For i As Integer = 1 To UBound(args)
                If LCase(Trim(args(i))) = "-min" Then
                    Me.Hide()
                    mnuVisible.Text = "Show Options "
                    mFormIsVisible = Not mFormIsVisible
                End If
            Next
        End If
        mStartMin = True
        SaveMemory()
    End Sub

    ' hide or shows the options form
    Private Sub mnuVisible_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuVisible.Click
        ' Flips the options window between hidden and shown and keeps the menu text and
        ' mFormIsVisible in step. The tray double-click and Button1 use the same logic.
        If mFormIsVisible Then
            Me.Hide()
            mnuVisible.Text = "Show Options"
        Else
            Me.Show()
            mnuVisible.Text = "Hide Options"
        End If
        mFormIsVisible = Not mFormIsVisible
        SaveMemory()
    End Sub

    ' exit the form from the system tray
    Private Sub mnuExitContext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExitContext.Click
        ' mExit lets this close go through the Closing handler rather than hiding to the tray.
        mExit = True
        Me.Close()
    End Sub

    Private Sub icoSysTray_DoubleClick1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles icoSysTray.DoubleClick
        If mFormIsVisible Then
            Me.Hide()
            mnuVisible.Text = "Show Options"
        Else
            Me.Show()
            mnuVisible.Text = "Hide Options"
        End If
        mFormIsVisible = Not mFormIsVisible
        SaveMemory()
    End Sub


    ' shows the lights in this menu item as well as in the system tray
    Private Sub mnuLights_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLights.Click
        ' The menu text is the only record of whether decorations are shown, so both menu items
        ' are always updated together.
        If mnuLights.Text = "Show Decorations" Then
            drawLights()
            mnuHideShow.Text = "Hide Decorations"
            mnuLights.Text = "Hide Decorations"
        Else
            clearLights()
            mnuHideShow.Text = "Show Decorations"
            mnuLights.Text = "Show Decorations"
        End If
    End Sub

    ' allow shows registration from context menu       
    Private Sub mnuContextRegistration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContextRegistration.Click
        ShowRegistration()
    End Sub


    ' allow the user to change the transparency of the decorations
    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        ' Changes the opacity of the windows already on screen and saves the new value right away,
        ' without waiting for Apply.
        For i As Integer = 0 To mNumLights - 1
            If Not (mDesktopDecorations(i) Is Nothing) Then
                mDesktopDecorations(i).Opacity = TrackBar1.Value / 20
            End If
            ' save the opacity
            moXML.SaveSettingInt("Settings", "Opacity", TrackBar1.Value)
        Next

    End Sub
    ' allows for the resizeing of the images
    Private Function ResizeBitmap(ByVal b As Bitmap, _
        ByVal nPercent As Double) As Bitmap
        'Resize smaller
        If nPercent < 1 AndAlso nPercent > 0 Then
            'Temporary copy of image that is resized
            Dim bmpTemp As Bitmap = _
            CType(b.Clone, Bitmap)
            ' The clone keeps the pixels available after the caller's bitmap is disposed here. The
            ' method takes ownership of the bitmap passed in whenever it actually resizes.
            b.Dispose()
            Dim nNewWidth, nNewHeight As Integer
            'Calculate new width and height
            nNewWidth = CType(Math.Round(nPercent * bmpTemp.Width), Integer)

            ' Example: a 40x40 image at 0.75 gives 30x30. Math.Round uses banker's rounding, so a
            ' product of 22.5 becomes 22.
            nNewHeight = CType(Math.Round(nPercent * bmpTemp.Height), Integer)

            'Create new bitmap to draw rescaled image on
            b = New Bitmap(nNewWidth, _
            nNewHeight, bmpTemp.PixelFormat)
            'Calculate ratio between old image and new size
            Dim fW As Double = bmpTemp.Width / nNewWidth

            ' Source pixels per target pixel. At 40 to 30 it is about 1.333, so target x = 29
            ' samples source column Floor(38.67) = 38, which stays inside the original.
            Dim fH As Double = bmpTemp.Height / nNewHeight
            Dim x, y As Integer

            'Set pixel by pixel world equal
            For x = 0 To b.Width - 1
                'and height
                For y = 0 To b.Height - 1
                    'Compare
                    b.SetPixel(x, y, bmpTemp.GetPixel(CType(Math.Floor(x * fW), Integer), CType(Math.Floor(y * fH), Integer)))
                Next
            Next
            bmpTemp.Dispose()
        End If
        ' A factor of 1 or more, or of 0 or less, returns the input bitmap untouched. Full size
        ' therefore costs no copying.
        Return b
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If mFormIsVisible Then
            Me.Hide()
            mnuVisible.Text = "Show Options"
        Else
            Me.Show()
            mnuVisible.Text = "Hide Options"
        End If
        ' less memory used
        mFormIsVisible = Not mFormIsVisible
        SaveMemory()
    End Sub

    Private Sub mnuHideShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHideShow.Click

        ' Does the same job as mnuLights_Click and keeps both menu texts in step, since either
        ' item can flip the state.
        If mnuHideShow.Text = "Show Decorations" Then
            drawLights()
            mnuHideShow.Text = "Hide Decorations"
            mnuLights.Text = "Hide Decorations"
            ' Creates a new thread
            Dim myThread As New Thread(Sub() Invoke(New MethodInvoker(AddressOf SaveSettings)))
            myThread.IsBackground = True
            myThread.Start()
        Else
            clearLights()
            mnuHideShow.Text = "Show Decorations"
            mnuLights.Text = "Show Decorations"
        End If
    End Sub

    ''' <summary>
    ''' Hides every theme group so the theme-change handler can show exactly one.
    ''' </summary>
    Private Sub hideOptions()
        Valentines.Visible = False
        Easter.Visible = False
        FourthofJuly.Visible = False
        Thanksgiving.Visible = False
        Christmas.Visible = False

        Lights.Visible = False
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("xdg-open", "http://" + LinkLabel1.Text)
    End Sub

    'Show the options group for the holiday chosen in the combo box
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        ' Resets the style combo, and for the trial the Apply button, to disabled, then re-enables
        ' them per theme. Setting SelectedIndex in code, as readXML, trialXml and defaultSettings
        ' do, also runs this handler.
        hideOptions()
        styleDisable()
        If ActiveLock1.RegisteredUser = False Then
            applyDisable()
        End If

        Select Case ComboBox3.SelectedIndex
            Case 0
                Valentines.Visible = True
            Case 1
                Easter.Visible = True
            Case 2
                FourthofJuly.Visible = True
                btnApply.Enabled = True
            Case 3
                Thanksgiving.Visible = True
            Case 4
                Christmas.Visible = True
                ' Only the Christmas and Lights themes let the user change the style. For the
                ' other themes, drawLights uses whatever style text is already selected.
                ComboBox1.Enabled = True
            Case 5
                Lights.Visible = True
                ComboBox1.Enabled = True
                btnApply.Enabled = True
        End Select

    End Sub

    'If Application is not registered in enable trial options for each theme
    Private Sub enableTrial()
        ' Enable only the trial options
        CheckBox1.Enabled = True
        ' The trial allows only CheckBox1 and CheckBox2 (saved as Red and Blue) and CheckBox13 and
        ' CheckBox14 (saved as Fourth of July and 13 Colonies). Those are enabled and checked,
        ' overriding any saved state.
        CheckBox1.Checked = True
        CheckBox2.Enabled = True
        CheckBox2.Checked = True
        CheckBox3.Enabled = False
        CheckBox3.Checked = False
        CheckBox4.Enabled = False
        CheckBox4.Checked = False
        CheckBox5.Enabled = False
        CheckBox5.Checked = False
        CheckBox6.Enabled = False
        CheckBox6.Checked = False

        ' From here on, the remaining theme boxes are disabled and cleared, so a trial user cannot
        ' draw them even if the settings file had them checked.
        CheckBox7.Enabled = False
        CheckBox8.Enabled = False
        CheckBox8.Checked = False
        CheckBox9.Enabled = False
        CheckBox9.Checked = False
        CheckBox10.Enabled = False
        CheckBox10.Checked = False
        CheckBox11.Enabled = False
        CheckBox11.Checked = False
        CheckBox12.Enabled = False
        CheckBox12.Checked = False
        CheckBox13.Enabled = True
        CheckBox13.Checked = True
        CheckBox14.Enabled = True
        CheckBox14.Checked = True
        CheckBox15.Enabled = False
        CheckBox15.Checked = False
        CheckBox16.Enabled = False
        CheckBox16.Checked = False
        CheckBox17.Enabled = False
        CheckBox17.Checked = False
        CheckBox18.Enabled = False
        CheckBox18.Checked = False
        CheckBox19.Enabled = False
        CheckBox19.Checked = False
        CheckBox20.Enabled = False
        CheckBox20.Checked = False
        CheckBox21.Enabled = False
        CheckBox21.Checked = False
        CheckBox22.Enabled = False
        CheckBox22.Checked = False
        CheckBox23.Enabled = False
        CheckBox23.Checked = False
        CheckBox24.Enabled = False
        CheckBox24.Checked = False
        CheckBox25.Enabled = False
        CheckBox25.Checked = False
        CheckBox26.Enabled = False
        CheckBox26.Checked = False
        CheckBox27.Enabled = False
        CheckBox27.Checked = False
        CheckBox28.Enabled = False
        CheckBox28.Checked = False
        CheckBox29.Enabled = False
        CheckBox29.Checked = False
        CheckBox30.Enabled = False
        CheckBox30.Checked = False
        CheckBox31.Enabled = False
        CheckBox32.Checked = False
        CheckBox32.Enabled = False
        CheckBox33.Checked = False
        CheckBox33.Enabled = False
        CheckBox34.Enabled = False
        CheckBox34.Checked = False
        CheckBox35.Enabled = False
        CheckBox35.Checked = False
        CheckBox36.Enabled = False
        CheckBox36.Checked = False

        ' Dual monitors is disabled and unchecked, so drawLights always takes the spinner-based
        ' spacing path in the trial.
        chkDualMonitors.Enabled = False
        chkDualMonitors.Checked = False

    End Sub

    'make sure that trials options are disabled and full registered user has all options enabled
    Private Sub disableTrial()
        ' Every option becomes selectable for a registered copy. Checked states are left for
        ' readXML, which Load runs next.
        CheckBox1.Enabled = True
        CheckBox2.Enabled = True
        CheckBox3.Enabled = True
        CheckBox4.Enabled = True
        CheckBox5.Enabled = True
        CheckBox6.Enabled = True
        CheckBox7.Enabled = True
        CheckBox8.Enabled = True
        CheckBox9.Enabled = True
        CheckBox10.Enabled = True
        CheckBox11.Enabled = True
        CheckBox12.Enabled = True
        CheckBox13.Enabled = True
        CheckBox14.Enabled = True
        CheckBox15.Enabled = True
        CheckBox15.Enabled = True
        CheckBox16.Enabled = True
        CheckBox17.Enabled = True
        CheckBox18.Enabled = True
        CheckBox19.Enabled = True
        CheckBox20.Enabled = True
        CheckBox21.Enabled = True
        CheckBox22.Enabled = True
        CheckBox23.Enabled = True
        CheckBox24.Enabled = True
        CheckBox25.Enabled = True
        CheckBox26.Enabled = True
        CheckBox27.Enabled = True
        CheckBox28.Enabled = True
        CheckBox29.Enabled = True
        CheckBox30.Enabled = True
        CheckBox31.Enabled = True
        CheckBox32.Enabled = True
        CheckBox33.Enabled = True
        CheckBox34.Enabled = True
        CheckBox35.Enabled = True
        CheckBox36.Enabled = True
        ' Dual monitors stays disabled for registered copies as well.
        chkDualMonitors.Enabled = False
    End Sub

    'Show the dual monitor option when it changes
    Private Sub chkDualMonitors_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDualMonitors.CheckedChanged
        chkDualMonitors.Visible = True
    End Sub

    Private Sub readXML()
        '*****************************************************************
        ' This sub routine reads the xml file for all of the checkboxes
        ' for the full registered version
        '*****************************************************************
        CheckBox1.Checked = moXML.GetSettingInt("Settings", "Red", -1) <> 0
        ' A missing key falls back to the default given. Red, Blue and 2 Eggs start checked (-1),
        ' and everything else starts unchecked.
        CheckBox2.Checked = moXML.GetSettingInt("Settings", "Blue", -1) <> 0
        CheckBox3.Checked = moXML.GetSettingInt("Settings", "Green", 0) <> 0
        CheckBox4.Checked = moXML.GetSettingInt("Settings", "Yellow", 0) <> 0
        CheckBox5.Checked = moXML.GetSettingInt("Settings", "Orange", 0) <> 0
        CheckBox6.Checked = moXML.GetSettingInt("Settings", "Purple", 0) <> 0
        ' Each stored index must be valid for its combo, and the opacity and spacing must fit
        ' their controls' ranges, or WinForms throws. Size default 2 means three-quarter scale,
        ' opacity 17 means 0.85, and spacing defaults to 50.
        ComboBox1.SelectedIndex = moXML.GetSettingInt("Settings", "Set", 0)
        ComboBox2.SelectedIndex = moXML.GetSettingInt("Settings", "Size", 2)
        ' Assigning the theme fires the theme-change handler, which shows the saved theme's group.
        ComboBox3.SelectedIndex = moXML.GetSettingInt("Settings", "Theme", 0)
        TrackBar1.Value = moXML.GetSettingInt("Settings", "Opacity", 17)
        NumericUpDown1.Value = moXML.GetSettingInt("Settings", "Spacing", 50)
        'Read xml file for Valentine
        CheckBox12.Checked = moXML.GetSettingInt("Settings", "Hearts", 0) <> 0
        CheckBox11.Checked = moXML.GetSettingInt("Settings", "Cupid", 0) <> 0
        CheckBox10.Checked = moXML.GetSettingInt("Settings", "Candy", 0) <> 0
        CheckBox7.Checked = moXML.GetSettingInt("Settings", "Two Hearts", 0) <> 0
        CheckBox31.Checked = moXML.GetSettingInt("Settings", "Rose", 0) <> 0
        CheckBox32.Checked = moXML.GetSettingInt("Settings", "Heart with Arrow", 0) <> 0
        'Read xml file for Easter
        CheckBox18.Checked = moXML.GetSettingInt("Settings", "Pink Egg", 0) <> 0
        CheckBox17.Checked = moXML.GetSettingInt("Settings", "2 Eggs", -1) <> 0
        CheckBox16.Checked = moXML.GetSettingInt("Settings", "Blue Egg", 0) <> 0
        CheckBox15.Checked = moXML.GetSettingInt("Settings", "Lily", 0) <> 0
        'Read xml file for Fourth of July
        CheckBox20.Checked = moXML.GetSettingInt("Settings", "Fireworks", 0) <> 0
        CheckBox19.Checked = moXML.GetSettingInt("Settings", "Flags", 0) <> 0
        CheckBox14.Checked = moXML.GetSettingInt("Settings", "13 Colonies", 0) <> 0
        CheckBox13.Checked = moXML.GetSettingInt("Settings", "Fourth of July", 0) <> 0
        CheckBox21.Checked = moXML.GetSettingInt("Settings", "Yellow Firework", 0) <> 0
        CheckBox34.Checked = moXML.GetSettingInt("Settings", "Blue Firework", 0) <> 0
        'Read xml file for Thanksgiving
        CheckBox24.Checked = moXML.GetSettingInt("Settings", "Turkey", 0) <> 0
        CheckBox23.Checked = moXML.GetSettingInt("Settings", "Center Piece", 0) <> 0
        CheckBox22.Checked = moXML.GetSettingInt("Settings", "Indian", 0) <> 0
        CheckBox9.Checked = moXML.GetSettingInt("Settings", "Pilgrim", 0) <> 0
        CheckBox8.Checked = moXML.GetSettingInt("Settings", "Leaf", 0) <> 0
        CheckBox33.Checked = moXML.GetSettingInt("Settings", "Pumpkin", 0) <> 0
        'Read xml file for Christmas
        CheckBox25.Checked = moXML.GetSettingInt("Settings", "Gold Silver Bell", 0) <> 0
        CheckBox28.Checked = moXML.GetSettingInt("Settings", "Red Lights", 0) <> 0
        CheckBox27.Checked = moXML.GetSettingInt("Settings", "Gold Bells", 0) <> 0
        CheckBox26.Checked = moXML.GetSettingInt("Settings", "Gold Bells With Bow", 0) <> 0
        CheckBox29.Checked = moXML.GetSettingInt("Settings", "Green Lights", 0) <> 0
        CheckBox30.Checked = moXML.GetSettingInt("Settings", "Candy Canes", 0) <> 0
        'Is chechbox checked for Easter
        CheckBox35.Checked = moXML.GetSettingInt("Settings", "Yellow Egg", 0) <> 0
        CheckBox36.Checked = moXML.GetSettingInt("Settings", "Bunny", 0) <> 0
    End Sub

    Private Sub trialXml()
        'This sub program reads in the xml file for for the state of the checkboxes
        'for the trial version
        '
        CheckBox1.Checked = moXML.GetSettingInt("Settings", "Red", -1) <> 0
        CheckBox2.Checked = moXML.GetSettingInt("Settings", "Blue", -1) <> 0
        CheckBox3.Checked = moXML.GetSettingInt("Settings", "Green", 0) <> 0
        CheckBox4.Checked = moXML.GetSettingInt("Settings", "Yellow", 0) <> 0
        CheckBox5.Checked = moXML.GetSettingInt("Settings", "Orange", 0) <> 0
        CheckBox6.Checked = moXML.GetSettingInt("Settings", "Purple", 0) <> 0
        ComboBox1.SelectedIndex = moXML.GetSettingInt("Settings", "Set", 0)
        ComboBox2.SelectedIndex = moXML.GetSettingInt("Settings", "Size", 2)
        ComboBox3.SelectedIndex = moXML.GetSettingInt("Settings", "Theme", 0)
        'Read xml file for Valentine
        CheckBox12.Checked = moXML.GetSettingInt("Settings", "Hearts", 0) <> 0
        CheckBox11.Checked = moXML.GetSettingInt("Settings", "Cupid", 0) <> 0
        CheckBox10.Checked = moXML.GetSettingInt("Settings", "Candy", 0) <> 0
        CheckBox7.Checked = moXML.GetSettingInt("Settings", "Two Hearts", 0) <> 0
        CheckBox31.Checked = moXML.GetSettingInt("Settings", "Rose", 0) <> 0
        CheckBox32.Checked = moXML.GetSettingInt("Settings", "Heart with Arrow", 0) <> 0
        'Read xml file for Easter
        CheckBox18.Checked = moXML.GetSettingInt("Settings", "Pink Egg", 0) <> 0
        CheckBox17.Checked = moXML.GetSettingInt("Settings", "2 Eggs", 0) <> 0
        CheckBox16.Checked = moXML.GetSettingInt("Settings", "Blue Egg", 0) <> 0
        CheckBox15.Checked = moXML.GetSettingInt("Settings", "Lily", 0) <> 0
        'Read xml file for Fourth of July
        CheckBox20.Checked = moXML.GetSettingInt("Settings", "Fireworks", 0) <> 0
        CheckBox19.Checked = moXML.GetSettingInt("Settings", "Flags", 0) <> 0
        ' These two default to checked, matching the Fourth of July options that enableTrial
        ' allows.
        CheckBox14.Checked = moXML.GetSettingInt("Settings", "13 Colonies", -1) <> 0
        CheckBox13.Checked = moXML.GetSettingInt("Settings", "Fourth of July", -1) <> 0
        CheckBox21.Checked = moXML.GetSettingInt("Settings", "Yellow Firework", 0) <> 0
        CheckBox34.Checked = moXML.GetSettingInt("Settings", "Blue Firework", 0) <> 0
        'Read xml file for Thanksgiving
        CheckBox24.Checked = moXML.GetSettingInt("Settings", "Turkey", 0) <> 0
        CheckBox23.Checked = moXML.GetSettingInt("Settings", "Center Piece", 0) <> 0
        CheckBox22.Checked = moXML.GetSettingInt("Settings", "Indian", 0) <> 0
        CheckBox9.Checked = moXML.GetSettingInt("Settings", "Pilgrim", 0) <> 0
        CheckBox8.Checked = moXML.GetSettingInt("Settings", "Leaf", 0) <> 0
        CheckBox33.Checked = moXML.GetSettingInt("Settings", "Pumpkin", 0) <> 0
        'Read xml file for Christmas
        CheckBox25.Checked = moXML.GetSettingInt("Settings", "Gold Silver Bell", 0) <> 0
        CheckBox28.Checked = moXML.GetSettingInt("Settings", "Red Lights", 0) <> 0
        CheckBox27.Checked = moXML.GetSettingInt("Settings", "Gold Bells", 0) <> 0
        CheckBox26.Checked = moXML.GetSettingInt("Settings", "Gold Bells With Bow", 0) <> 0
        CheckBox29.Checked = moXML.GetSettingInt("Settings", "Green Lights", 0) <> 0
        CheckBox30.Checked = moXML.GetSettingInt("Settings", "Candy Canes", 0) <> 0
        'Is chechbox checked for Easter
        CheckBox35.Checked = moXML.GetSettingInt("Settings", "Yellow Egg", 0) <> 0
        CheckBox36.Checked = moXML.GetSettingInt("Settings", "Bunny", 0) <> 0
    End Sub

End Class
