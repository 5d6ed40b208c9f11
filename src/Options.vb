''' <summary>
''' Loads the saved settings into the option controls. On OK it writes them back, saves them and
''' passes the font and toolbar location to SelfService so they take effect at once. Outside a start
''' path ending in Debug, each handler skips failing lines.
''' </summary>
Public Class Options

    Private Sub Options_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        ' Skipped once the list holds names, so a second load adds no duplicates.
        If cbFontName.Items.Count < 1 Then
            For Each ff As FontFamily In FontFamily.Families
                cbFontName.Items.Add(ff.Name)
            Next
        End If
        With My.MySettings.Default
            cbFontName.Text = .fontName
            nudFontSize.Value = CDec(.fontSize)
            cbToolbar.SelectedItem = .toolbarLocation
            chkCD.Checked = .cd
            chkNet.Checked = .net
            tbSeparator.Text = .separator
        End With
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If Not Declarer.startPath Like "*Debug" Then On Error Resume Next
        With My.MySettings.Default
            .fontName = cbFontName.Text
            .fontSize = CSng(nudFontSize.Value)
            .toolbarLocation = cbToolbar.SelectedItem.ToString
            .cd = chkCD.Checked
            .net = chkNet.Checked
            .separator = tbSeparator.Text
            .Save()
            SelfService.SetTreeFont(.fontName, .fontSize)
            SelfService.AdjustToolbar(.toolbarLocation)
        End With
    End Sub
End Class
