''' <summary>
''' Collects helpers the forms share: readable byte sizes, the font of Main.tv, placing Main.ts in a
''' panel of Main.tsc, the license label, and the purchase and update checks. SetTreeFont,
''' AdjustToolbar and DisplayLicense skip failing lines unless the start path ends in Debug.
''' </summary>
Module SelfService

    ''' <summary>
    ''' Divides by 1024 while the value is at least 1024 and a larger unit is left, then prints two
    ''' decimals; below 1024 the raw count is printed. For 3000 this gives 3000 / 1024 = 2.9296875
    ''' with i = 1, so "2.93 KB"; 10 gives "10 Byte"; 1024 TB and more stay in TB.
    ''' </summary>
    Public Function IntelligentSize(ByVal size As Long) As String
        Dim units() As String = {"Byte", "KB", "MB", "GB", "TB"}
        Dim value As Double = size
        Dim i As Integer = 0
        Do While value >= 1024 And i < units.Length - 1
            value /= 1024
            i += 1
        Loop
        If i = 0 Then Return size & " Byte"
        Return Format(value, "0.00") & " " & units(i)
    End Function

    Public Sub SetTreeFont(ByVal fontName As String, ByVal fontSize As Single)
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        Main.tv.Font = New Font(fontName, fontSize)
    End Sub

    Public Sub AdjustToolbar(ByVal location As String)
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Mono lays a moved toolbar out again neither for its new panel nor at its start height:
        ' it is taken out at its start width, the panels are laid out before and after it joins
        ' one, and a horizontal one gets its start height back.
        Static size As Size = Main.ts.PreferredSize
        ' The width and height used below come from the Static size, which is read only on the
        ' first call, so every later call reuses the size Main.ts had then.
        Main.ts.Parent.Controls.Remove(Main.ts)
        Main.ts.Bounds = New Rectangle(0, 0, size.Width, Main.ts.Height)
        For Each panel As Control In Main.tsc.Controls
            panel.PerformLayout()
        Next
        With Main.tsc
            ' Any other value, including an empty or unknown one, puts it in the top panel.
            Select Case location
                Case "Bottom"
                    .BottomToolStripPanel.Controls.Add(Main.ts)
                Case "Left"
                    .LeftToolStripPanel.Controls.Add(Main.ts)
                Case "Right"
                    .RightToolStripPanel.Controls.Add(Main.ts)
                Case Else
                    .TopToolStripPanel.Controls.Add(Main.ts)
            End Select
            If Main.ts.Orientation = Orientation.Horizontal Then Main.ts.Height = size.Height
            Main.ts.Parent.PerformLayout()
        End With
    End Sub

    Public Sub DisplayLicense(ByVal frm As Main)
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' VerifyKey sets Declarer.licenseType through its ByRef argument, so this call also resets
        ' that shared field.
        If VerifyKey(My.MySettings.Default.key, Declarer.licenseType) Then
            frm.tsslLicense.Text = "Licensed to " & My.MySettings.Default.user
        Else
            frm.tsslLicense.Text = "Trial Version, Buy Now!"
        End If
    End Sub

    ' The vendor's key check is not part of this program: every key is refused, so the program
    ' runs as the trial.
    Public Function VerifyKey(ByVal key As String, ByRef licenseType As String) As Boolean
        licenseType = String.Empty
        Return False
    End Function

    Public Sub Purchase()
        Shell("explorer ""http://vendor.example/purchase.htm""", AppWinStyle.NormalFocus)
    End Sub

    ''' <summary>
    ''' Reads the text at the versionUrl setting, trims it and parses it as a Version; a failed
    ''' download or parse ends here, with a message only when silent is False. A newer version
    ''' offers the download page, and an equal or older one is reported only when not silent.
    ''' </summary>
    Public Sub CheckLatestVer(ByVal silent As Boolean)
        Dim latest As Version
        Try
            Using wc As New Net.WebClient()
                latest = New Version(wc.DownloadString(My.MySettings.Default.versionUrl).Trim)
            End Using
        Catch ex As Exception
            If Not silent Then MsgBox("Cannot check the latest version now, please try again later.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        If latest > My.Application.Info.Version Then
            If MsgBox("The new version " & latest.ToString & " is available, do you want to download it now?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Shell("explorer ""http://vendor.example/p/folder-size-tree.htm""", AppWinStyle.NormalFocus)
            End If
        ElseIf Not silent Then
            MsgBox("You are using the latest version " & My.Application.Info.Version.ToString & ".", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly)
        End If
    End Sub
End Module
