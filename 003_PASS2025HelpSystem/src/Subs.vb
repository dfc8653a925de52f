Imports System.Math
Imports GALVITRO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
Friend Module Subs
    Public Enum FileOpenMode
        Binary_Input
        Binary_Output
        Text_Input
        Text_Output
        Object_Input
        Object_Output
    End Enum
    Public Enum IniFileType
        Options
        Window
    End Enum
    Friend Sub SaveWindowPlacement(ByRef Frm As Form)
        With Frm
            If .WindowState = FormWindowState.Normal Then
                WriteIniString(IniFileType.Window, .Name, "Left", Trim(.Left))
                WriteIniString(IniFileType.Window, .Name, "Top", Trim(.Top))
                WriteIniString(IniFileType.Window, .Name, "Height", Trim(.Height))
                WriteIniString(IniFileType.Window, .Name, "Width", Trim(.Width))
            Else
                WriteIniString(IniFileType.Window, .Name, "Left", Trim(.RestoreBounds.Left))
                WriteIniString(IniFileType.Window, .Name, "Top", Trim(.RestoreBounds.Top))
                WriteIniString(IniFileType.Window, .Name, "Height", Trim(.RestoreBounds.Height))
                WriteIniString(IniFileType.Window, .Name, "Width", Trim(.RestoreBounds.Width))
            End If
            WriteIniString(IniFileType.Window, .Name, "WindowState", .WindowState)
            WriteIniString(IniFileType.Window, .Name, "Zoom", ZoomToZoomListVal(GloScreenResolution.Zoom))

            WriteIniString(IniFileType.Window, .Name, "DPIx", GloScreenResolution.CurrentDPIx)
            WriteIniString(IniFileType.Window, .Name, "DPIy", GloScreenResolution.CurrentDPIy)
        End With
    End Sub
    Public Sub BringFormToFront(ByRef F As Form)
        F.Show()
        If F.WindowState = FormWindowState.Minimized Then F.WindowState = FormWindowState.Normal
        F.BringToFront()

    End Sub
    Public Sub CursorWait()
        Cursor.Current = Cursors.WaitCursor
    End Sub
    Public Sub CursorDefault()
        Cursor.Current = Cursors.Default
    End Sub
    Public Sub SetAppScaling()
        'This looks at the desktop resolution and determines if we need to use DPI scaling (true font scaling). To do this
        'we set the app font to 96 dpi in the app manifest file so that we override the desktop font size. When the app is
        'running if the desktop is set to 120 DPi, for example, we need to scale everything by 1.25% (120/96) so everything
        'looks the same but is larger (let's use font here as the example). If we didn't the app would look small compared
        'to other windows (because we set our font to 96 dpi in the manifest file and then displayed it as 120 dpi). We 
        'essentially need to fake our app into displaying at 120 dpi so it looks like all the other windows. And if you 
        'were running this app on a 240 dpi desktop, you'd scale everything up by 2.5 to fake the app into displaying at
        'at 240 dpi.
        'By the way only our Windows and font sizes will be scaled. Other objects can be scaled, but we will not do that since
        'Visual Studio Windows looks at scaling to determine which image it uses for buttons (images and other controls
        'don't look at scaling), so if you scale a form control the form will use a different image for the buttons that
        'where your controls look the best, so we don't scale our buttons. The image will either look fuzzy (if you scale it
        'up or down and not line up with the original image which was originated by VS for the specific scale). The most 
        'effective thing to do is this case is to let VS handle the scaling automatically for you.

        'Changes to this sub need to be coordinated with RENLEVO Sub
        GloScreenResolution.ProgrammedDPIx = 120 'this sets the dpi used to originate controls and scale the initial drawings of the items in our app
        GloScreenResolution.ProgrammedDPIy = 120
        'Determine what the actual resolution is of this desktop
        Using G As Graphics = HelpDisplayFrm.CreateGraphics()
            GloScreenResolution.CurrentDPIx = G.DpiX
            GloScreenResolution.CurrentDPIy = G.DpiY
        End Using
        'Determine the difference between the programmed resolution and the desktop resolution (see comment above)
        GloScreenResolution.DPIxRatio = GloScreenResolution.CurrentDPIx / GloScreenResolution.ProgrammedDPIx
        GloScreenResolution.DPIyRatio = GloScreenResolution.CurrentDPIy / GloScreenResolution.ProgrammedDPIy
        GloScreenResolution.NeedsDPIScaling = False
        GloScreenResolution.ScaleFactorX = 1
        GloScreenResolution.ScaleFactorY = 1
        GloScreenResolution.ScaleFactorXZoom = 1
        GloScreenResolution.ScaleFactorYZoom = 1

        'Set needs DPI scaling to true if the desktop text settings are not the same as what our app is currently designed for (120) 
        If GloScreenResolution.DPIxRatio <> 1 Or GloScreenResolution.DPIyRatio <> 1 Then
            GloScreenResolution.NeedsDPIScaling = True
            If GloScreenResolution.DPIxRatio <> 1 Then GloScreenResolution.ScaleFactorX = 1.03 * GloScreenResolution.DPIxRatio '1.03 add 3% for extra space reqd for scaling
            If GloScreenResolution.DPIyRatio <> 1 Then GloScreenResolution.ScaleFactorY = 1.03 * GloScreenResolution.DPIyRatio '1.03 add 3% for extra space reqd for scaling
        End If

        'Determine if the user has requested a zoom
        Dim ZoomListVal As Integer
        Try
            ZoomListVal = Val(GetIniString(IniFileType.Options, "Options", "Zoom", GetDefaultZoomListVal(GloScreenResolution.ScaleFactorX, GloScreenResolution.ScaleFactorY), 500))
            GloScreenResolution.Zoom = ZoomListValToZoom(ZoomListVal)
        Catch ex As Exception 'In the unlikely event we got an error just default the zoom to 1
            GloScreenResolution.Zoom = 1
        End Try
        'Set needs DPI scaling to true if the user requested a zoom other than 1
        If GloScreenResolution.Zoom <> 1 Then
            GloScreenResolution.NeedsDPIScaling = True
            GloScreenResolution.ScaleFactorXZoom = GloScreenResolution.ScaleFactorX * GloScreenResolution.Zoom
            GloScreenResolution.ScaleFactorYZoom = GloScreenResolution.ScaleFactorY * GloScreenResolution.Zoom
            'Change zoom in RENLEVO lib
            GlobalsValues.SetZoom(GloScreenResolution.Zoom)
        Else
            GloScreenResolution.ScaleFactorXZoom = GloScreenResolution.ScaleFactorX
            GloScreenResolution.ScaleFactorYZoom = GloScreenResolution.ScaleFactorY
        End If
    End Sub
    Friend Function ZoomListValToZoom(ZoomListVal As Integer) As Single
        Select Case ZoomListVal
            Case 0
                ZoomListValToZoom = 1
            Case 1
                ZoomListValToZoom = 1.25
            Case 2
                ZoomListValToZoom = 1.49999
            Case 3
                ZoomListValToZoom = 1.75
            Case 4
                ZoomListValToZoom = 2
            Case Else
                ZoomListValToZoom = 1
        End Select
    End Function
    Friend Function ZoomToZoomListVal(Zoom As Single) As Integer
        ZoomToZoomListVal = 0
        If Zoom <= 1 Then
            ZoomToZoomListVal = 0
        ElseIf Zoom <= 1.25 Then
            ZoomToZoomListVal = 1
        ElseIf Zoom <= 1.5 Then
            ZoomToZoomListVal = 2
        ElseIf Zoom <= 1.75 Then
            ZoomToZoomListVal = 3
        ElseIf Zoom <= 2 Then
            ZoomToZoomListVal = 4
        End If
    End Function
    Friend Function GetDefaultZoomListVal(ScaleFactorX As Double, ScaleFactorY As Double) As String
        Dim MaxX As Integer
        Dim MaxY As Integer
        Dim i As Integer
        Dim DefaultZoomListVal As Integer = 0

        Try
            'Search all screens for the one with the highest resolution
            For i = 1 To Screen.AllScreens.Count
                MaxX = MaxLng(Screen.AllScreens(i - 1).WorkingArea.Width, MaxX)
                MaxY = MaxLng(Screen.AllScreens(i - 1).WorkingArea.Height, MaxY)
            Next i
            'Default to a zoom list value of 1 if the largest screen is at least 1062.5 scaled pixels in both directions.
            'If the screen resolution is smaller then this, don't zoom the window (return value of 0)
            If MaxX >= (1062.5 * ScaleFactorX) And MaxY >= (1062.5 * ScaleFactorY) Then
                DefaultZoomListVal = 1
            Else
                DefaultZoomListVal = 0
            End If
        Catch ex As Exception 'In the unlikely event we got an error just default the zoom to 0
            DefaultZoomListVal = 0
        End Try
        Return DefaultZoomListVal
    End Function
    Friend Function MaxLng(X1 As Integer, X2 As Integer) As Integer

        If X1 > X2 Then MaxLng = X1 Else MaxLng = X2

    End Function
    Friend Sub ScaleWindow(ByRef Frm As Form)
        'Scale the form based on a screen resolution different from the dpi we programmed our app on

        'We only scale a form once, the first time we display it (unless the user changes the zoom in the options menu)

        If GloScreenResolution.NeedsDPIScaling Then
            '1. Scale the form
            Frm.Scale(New SizeF(GloScreenResolution.ScaleFactorXZoom, GloScreenResolution.ScaleFactorYZoom))
            '2. We scale the left and top corner of the window if the form is a Center Parent one
            SetScaledWindowPosition(Frm)
            '3. Scale any buttons with images
            ScaleButtonImages(Frm)
            '4. Scale fonts
            ScaleControlFonts(Frm)
        End If
    End Sub
    Friend Function ScaleValueX(Val As Double) As Double

        If GloScreenResolution.NeedsDPIScaling Then
            ScaleValueX = Val * GloScreenResolution.ScaleFactorXZoom
        Else
            ScaleValueX = Val
        End If
    End Function
    Friend Function ScaleValueX(Val As Integer) As Integer

        If GloScreenResolution.NeedsDPIScaling Then
            ScaleValueX = CInt(Val * GloScreenResolution.ScaleFactorXZoom)
        Else
            ScaleValueX = Val
        End If
    End Function
    Friend Function ScaleValueY(Val As Double) As Double

        If GloScreenResolution.NeedsDPIScaling Then
            ScaleValueY = Val * GloScreenResolution.ScaleFactorYZoom
        Else
            ScaleValueY = Val
        End If
    End Function
    Friend Function ScaleValueY(Val As Integer) As Integer

        If GloScreenResolution.NeedsDPIScaling Then
            ScaleValueY = CInt(Val * GloScreenResolution.ScaleFactorYZoom)
        Else
            ScaleValueY = Val
        End If
    End Function
    Friend Function ScaleImage(myImage As Image, Optional PercentScale As Double = 1) As Image
        'This function creates a new larger image to match the scale factor (left as is if Needs Scaling is False)
        'adjusted by the percent scale (for the button image to be larger or smaller that the normal scale

        If (GloScreenResolution.NeedsDPIScaling Or PercentScale <> 1) And Not myImage Is Nothing Then

            Dim newGraphic As Graphics
            Dim oldBitmap As Bitmap
            Dim newBitmap As Bitmap
            Dim ZoomScaleFactorX = GloScreenResolution.ScaleFactorXZoom * PercentScale
            Dim ZoomScaleFactorY = GloScreenResolution.ScaleFactorYZoom * PercentScale

            oldBitmap = myImage

            newBitmap = New Bitmap(CInt(oldBitmap.Width * ZoomScaleFactorX), CInt(oldBitmap.Height * ZoomScaleFactorY)) 'create blank bitmap
            'Set resolution to new bitmap
            newBitmap.SetResolution(oldBitmap.HorizontalResolution, oldBitmap.VerticalResolution)
            'Create graphic from new bitmap
            newGraphic = Graphics.FromImage(CType(newBitmap, Image))
            'Set Interpolationmode
            newGraphic.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
            'Draw Picture with Graphics from old bitmap
            newGraphic.DrawImage(oldBitmap, New Rectangle(0, 0, oldBitmap.Width * ZoomScaleFactorX, oldBitmap.Height * ZoomScaleFactorY), 0, 0, _
                    oldBitmap.Width, oldBitmap.Height, GraphicsUnit.Pixel)
            newGraphic.Dispose()

            Return newBitmap
        Else
            Return myImage
        End If
    End Function
    Friend Sub ScaleButtonImages(ByRef Container As Control)
        Dim C As Control

        'Used after windows is scaled based upon the screen resolution. This scales the button image to match the windows scale factor
        'Since buttons images larger than 16x16 aren't defaulted by visual studio (we don't scale our windows standard images), this 
        'routine will make buttons with images the same as the windows that are scaled.

        If GloScreenResolution.NeedsDPIScaling Then
            For Each C In Container.Controls
                If IsContainerControl(C) = False Then
                    If TypeOf (C) Is Button Then
                        CType(C, Button).Image = ScaleImage(CType(C, Button).Image)
                    End If
                Else
                    ScaleButtonImages(C)
                End If
            Next C
        End If

    End Sub
    Friend Function IsContainerControl(C As Control) As Boolean

        'This function returns true if the control is a valid control container (i.e., has child objects)
        'A numeric updown control has children (should be considered a container control), but the routine that handles updown controls
        'will add the proper code for them so do not return true for them

        If C.HasChildren Then
            If TypeOf (C) Is NumericUpDown Then
                IsContainerControl = False
            Else
                IsContainerControl = True
            End If
        Else
            IsContainerControl = False
        End If

    End Function
    Friend Sub ScaleControlFonts(ByRef Container As Control)
        'This sub scales the fonts for any user requested zoom. It handles all controls contained within a container or any
        'additional child container
        'Only scale the default font if the zoom does not equal 1
        Dim C As Control

        If GloScreenResolution.Zoom <> 1 Then
            For Each C In Container.Controls
                'If this contains additional controls, recursively call this function
                If IsContainerControl(C) Then ScaleControlFonts(C)
                'If its not a Panel - this avoid and error if windows add panels to a form that does not have set containers
                If Not TypeOf (C) Is Panel Then
                    C.Font = ScaleFontByZoom(C.Font)
                End If
            Next C
        End If
    End Sub
    Friend Sub SetScaledWindowPosition(ByRef Frm As Form)
        Dim ScaledWindowLeft As Integer
        Dim ScaledWindowTop As Integer
        'We need to scale the windows position in case we are running in a monor setup. This ensure that
        'the window is centered on the monitor for a non-server display (and centered where the parent
        'windows is for server (dialog) windows.
        If Frm.StartPosition = FormStartPosition.CenterParent Then
            ScaledWindowLeft = CInt(Frm.Location.X - ((Frm.Width - (Frm.Width / GloScreenResolution.ScaleFactorXZoom)) / 2))
            ScaledWindowTop = CInt(Frm.Location.Y - ((Frm.Height - (Frm.Height / GloScreenResolution.ScaleFactorYZoom)) / 2))
            'Also ensure that if the window is NOT centered using Subs.AdjustWindowPlacement to move
            'the window so that it is within the monitor. IF we don't do this the dialog window could
            'be moved off screen so much that you couldn't get back to it to get to a button.
            AdjustWindowPlacementForOffScreen(ScaledWindowLeft, ScaledWindowTop, Frm.Width, Frm.Height, False)
            Frm.Location = New Point(ScaledWindowLeft, ScaledWindowTop)
        End If
    End Sub
    Friend Function ScaleFontByZoom(FontSize As Single) As Single
        'Scale the font based on the user requested zoom factor
        If GloScreenResolution.Zoom <> 1 Then ScaleFontByZoom = FontSize * GloScreenResolution.Zoom Else ScaleFontByZoom = FontSize
    End Function
    Friend Function ScaleFontByZoom(FontSize As Single, ZoomVal As Single) As Single
        'Scale the font based on the user requested zoom factor, except this function uses the zoom value
        'sent as a parameter so that other zoom factors can be used.
        If ZoomVal <> 1 Then ScaleFontByZoom = FontSize * ZoomVal Else ScaleFontByZoom = FontSize
    End Function
    Friend Function ScaleFontByZoom(inFont As Font) As Font
        'Scale the font based on the user requested zoom factor
        If GloScreenResolution.Zoom <> 1 Then ScaleFontByZoom = New Font(inFont.FontFamily, ScaleFontByZoom(inFont.Size), inFont.Style) Else ScaleFontByZoom = inFont
    End Function
    Friend Function ScaleFontByZoom(inFont As Font, ZoomVal As Single) As Font
        'Scale the font based on a user requested zoom factor (sent as parameter)
        If ZoomVal <> 1 Then ScaleFontByZoom = New Font(inFont.FontFamily, ScaleFontByZoom(inFont.Size, ZoomVal), inFont.Style) Else ScaleFontByZoom = inFont
    End Function
    Friend Sub AdjustWindowPlacementForOffScreen(ByRef Left As Integer, ByRef Top As Integer, Width As Integer,
           Height As Integer, Optional AllowWindowToCrossScreens As Boolean = True)
        'This routine will keep a window from appearing off the screen in a monitor situation. This routine will
        'call in the Left and Top into a window, and attempt to place the window into the largest monitor window
        'that it wholly (or in general) has the most presence in. This should keep it from being out only one or 
        'two inches into the second monitor, or partially onto the first monitor.
        'Note that the AllowWindowToCrossScreens parm, if true (the default) will only bring the window to fit
        'into a monitor window that is large enough (i.e., including this windows width and height). In the case
        'where it is not wide or high enough, it will "staddle" the closest two windows.
        'If AllowWindowToCrossScreens is false, then it will place the window such that is looks at only a 
        'single monitor to place the window.
        'If the window will not fit either window, then it will place it to just show the office if the left and
        'top of the window was too far to the right or to the bottom.
        'If AllowWindowToCrossScreens=False we place the window such that it can be shown entirely within one screen
        'recalling that the window must be able to fit into the monitor to begin with (which most do).
        ' We don't use this routine for the main window because when it's minimized there are often values like
        ' -3200. This routine would attempt to move the window
        Dim i As Integer
        Dim WinRight As Integer
        Dim WinBottom As Integer
        Dim WinLeft As Integer = Integer.MaxValue
        Dim WinTop As Integer = Integer.MaxValue
        'Get the screens info
        Dim NumberOfScreens As Integer
        Dim iMaxFit As Integer
        Dim MaxOverlapPixels As Double
        Dim OverlapPixels As Double
        Dim OverlapLeft As Double
        Dim OverlapRight As Double
        Dim OverlapTop As Double
        Dim OverlapBottom As Double

        NumberOfScreens = Screen.AllScreens.Count
        Dim ScreenRect(NumberOfScreens) As Rectangle
        Dim ValidScreen(NumberOfScreens) As Boolean
        For i = 1 To NumberOfScreens
            ScreenRect(i) = Screen.AllScreens(i - 1).WorkingArea
        Next i
        If AllowWindowToCrossScreens Then
            For i = 1 To NumberOfScreens
                ValidScreen(i) = True
            Next
        Else
            'Fisrt find the max screen fit for the TLC of the window.
            'Note that the right and bottom edge of the window coming in may be outside of the screen viewable area if
            'the window does not comfortably fit within the screen next to the left and top. In this case we'll instead use
            'The screen nearest the width and height in which the screen is (again, the screens TLC is nearest to the window
            'TLC in amount of screen in view). This may be the main or secondary screen, but could also be possible on a 3+ screen
            'setup if a small screen if above or to the left of the main (negative) and the window TLC is nearest with the"positive"
            'screen to the right or under the main.
            For i = 1 To NumberOfScreens
                'Note that the left/top and right/bottom lines in the screen that a window can "touch and still be viewed" will
                'count the window as being fither off screen.
                If Left >= ScreenRect(i).Left And Left <= ScreenRect(i).Right Or (Left + Width) >= ScreenRect(i).Left And (Left + Width) <= ScreenRect(i).Right Then
                    'In the screens x dimention
                    If Top >= ScreenRect(i).Top And Top <= ScreenRect(i).Bottom Or (Top + Height) >= ScreenRect(i).Top And (Top + Height) <= ScreenRect(i).Bottom Then
                        'If the screen fit is fully or partially visible, use the largest fit
                        ' Store the screen into which most of the window can fit
                        If Left >= ScreenRect(i).Left Then OverlapLeft = Left Else OverlapLeft = ScreenRect(i).Left
                        If (Left + Width) <= ScreenRect(i).Right Then OverlapRight = Left + Width Else OverlapRight = ScreenRect(i).Right
                        If Top >= ScreenRect(i).Top Then OverlapTop = Top Else OverlapTop = ScreenRect(i).Top
                        If (Top + Height) <= ScreenRect(i).Bottom Then OverlapBottom = Top + Height Else OverlapBottom = ScreenRect(i).Bottom
                        'Store the screen number with the largest visible screen area for the window rectangle
                        OverlapPixels = (OverlapRight - OverlapLeft) * (OverlapBottom - OverlapTop)
                        If OverlapPixels > MaxOverlapPixels Then
                            iMaxFit = i
                            MaxOverlapPixels = OverlapPixels
                        End If
                    End If
                End If
            Next i
            ValidScreen(iMaxFit) = True
        End If
        'Find the maximum bottom, right corner and the minimum top/left corner a window can be
        'and still be on the screen (if it IS on the screen)
        For i = 1 To NumberOfScreens
            If ValidScreen(i) Then
                If ScreenRect(i).Left < WinLeft Then WinLeft = ScreenRect(i).Left
                If ScreenRect(i).Top < WinTop Then WinTop = ScreenRect(i).Top
                If ScreenRect(i).Right > WinRight Then WinRight = ScreenRect(i).Right
                If ScreenRect(i).Bottom > WinBottom Then WinBottom = ScreenRect(i).Bottom
            End If
        Next i
        If WinLeft = Integer.MaxValue Then WinLeft = 0
        If WinTop = Integer.MaxValue Then WinTop = 0
        'If the window is too far right or bottom, move it within the maximum extremities
        If (Left + Width) > WinRight Then Left = WinRight - Width
        If (Top + Height) > WinBottom Then Top = WinBottom - Height
        'If the window is too far left or top, move it within the minimum extremities
        If Left < WinLeft Then Left = WinLeft
        If Top < WinTop Then Top = WinTop
    End Sub
    Friend Function Parse(Work As String, Delim As String, ByRef aray() As String) As Integer
        'The function returns the number of elements placed in the passed array. If the work passed does no contain or the
        ' delimitersare an empty string else, it returns a 0. Additionally, if parms are valid, but a null string into into itself, 
        'returns a 1

        Dim lenght As Integer
        Dim kar As Integer
        Dim last As Integer
        Dim place As Integer

        lenght = Len(Work) + 8
        ReDim aray(lenght)   'redim with a cushion
        'set up defaults
        last = 1
        place = 1
        'check every byte of the work to see if it is a delimiter
        For kar = 1 To Len(Work)
            If InStr(Delim, Mid(Work, kar, 1)) Then
                'we found a delimiter, if it is more than the one before it extract it
                lenght = kar - last
                If lenght > 0 Then
                    'store it in the array
                    aray(place) = Mid(Work, last, lenght)
                Else
                    'if they are next to each other too (string emty)
                    aray(place) = ""
                End If
                'now get ready to add to the arry and store the next value
                place = place + 1
                last = kar + 1
            End If
        Next kar
        ' since the last item does not have an ending record seperator, Save (at least string of  length = 1
        aray(place) = Mid(Work, last)
        ReDim Preserve aray(0 To place)
        Return place
    End Function
    'This function adds double quotes to the passed text (or single quotes if optional parm passed set to true)
    'This function is used when appending text to files or adding text to a windows form
    Friend Function DoubleQuotes(S As String, Optional SingleQuotes As Boolean = False) As String
        If Not SingleQuotes Then Return ControlChars.Quote + S + ControlChars.Quote
        Return "'" + S + "'"
    End Function

    Friend Sub DisplayError()
        'Display error message
        MessageBox.Show(GloErrMsg, GloErrMsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub
End Module
