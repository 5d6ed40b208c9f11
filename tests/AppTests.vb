''' <summary>
''' Exercises the form m through keys, menu items and dialog answers, checking the options, the
''' version check, the About box, the license state and the vendor pages. Tests that change settings
''' call Reset in a Finally, so later tests start from the defaults even after a failed assertion.
''' </summary>
Public Class AppTests

    <Fact>
    Public Sub F7OptionsApplyOnOkAndNotOnCancel()
        Ui.Session(Sub(m)
                       Try
                           ' Start heights, taken before any move, for the along checks below.
                           Dim height As Integer = m.ts.Height, treeHeight As Integer = m.tv.Height
                           Dim place = Function(p As String) As Action(Of Form)
                                           Return Sub(f)
                                                      CType(f, Options).cbToolbar.SelectedItem = p
                                                      Ui.Click(f, "OK")
                                                  End Sub
                                       End Function
                           ' The five answers go to the five F7 presses in order: Left with font
                           ' size 12 confirmed, Right cancelled, then Top, Left and Bottom through
                           ' place.
                           Ui.Reply(Sub(f)
                                        CType(f, Options).cbToolbar.SelectedItem = "Left"
                                        CType(f, Options).nudFontSize.Value = 12
                                        Ui.Click(f, "OK")
                                    End Sub,
                                    Sub(f)
                                        CType(f, Options).cbToolbar.SelectedItem = "Right"
                                        Ui.Click(f, "Cancel")
                                    End Sub, place("Top"), place("Left"), place("Bottom"))
                           Ui.Key(m, Keys.F7)
                           Ui.Key(m, Keys.F7)
                           ' After the cancelled Right, Main.ts is still in the left panel and the
                           ' stored location is still Left, since only btnOK_Click writes and
                           ' saves the settings.
                           Assert.Same(m.tsc.LeftToolStripPanel, m.ts.Parent)
                           Assert.Equal(12, m.tv.Font.Size)
                           Assert.Equal("Left", My.MySettings.Default.toolbarLocation)
                           ' From the side to Top, and from the side to Bottom, the toolbar keeps its start height in the
                           ' window, with the Help drop-down on it.
                           Dim along = Sub(panel As ToolStripPanel)
                                           ' Processes pending window messages so the checks see
                                           ' the layout after the move.
                                           Application.DoEvents()
                                           Assert.Same(panel, m.ts.Parent)
                                           Assert.True(m.ClientRectangle.Contains(m.RectangleToClient(m.ts.RectangleToScreen(m.ts.ClientRectangle))))
                                           Assert.Equal(height, m.ts.Height)
                                           Assert.True(m.ts.ClientRectangle.Contains(m.tsddbHelp.Bounds))
                                           Assert.Equal(treeHeight, m.tv.Height)
                                       End Sub
                           Ui.Key(m, Keys.F7)
                           along(m.tsc.TopToolStripPanel)
                           ' The fourth press returns to Left, so Bottom, like Top, is reached
                           ' from a side panel.
                           Ui.Key(m, Keys.F7)
                           Ui.Key(m, Keys.F7)
                           along(m.tsc.BottomToolStripPanel)
                       Finally
                           My.MySettings.Default.Reset()
                       End Try
                   End Sub)
    End Sub

    <Fact>
    Public Sub CheckLatestVersionReadsTheVersionFile()
        Dim ver As String = Path.Combine(Ui.Make(), "latest.ver")
        Ui.Session(Sub(m)
                       Try
                           ' A file URI lets WebClient read the local version file.
                           My.MySettings.Default.versionUrl = "file://" & ver
                           ' One answer per check below: Yes to the newer-version question, then
                           ' OK to each of the two messages.
                           Ui.Reply(Ui.Press("Yes"), Ui.Press("OK"), Ui.Press("OK"))
                           Dim before As Integer = Ui.Log().Length
                           For Each v As String In {"9.9.9.9", "1.0.0.0", Nothing}
                               If v Is Nothing Then File.Delete(ver) Else File.WriteAllText(ver, v & vbLf)
                               m.tsmiCheckVersion.PerformClick()
                           Next
                           Assert.Equal({"The new version 9.9.9.9 is available, do you want to download it now?", "You are using the latest version 1.0.0.0.", "Cannot check the latest version now, please try again later."}, Ui.Said)
                           ' Only the Yes answer opens a page, so one new Ui.Log entry is
                           ' expected.
                           Assert.Equal({"http://vendor.example/p/folder-size-tree.htm"}, Ui.Log().Skip(before))
                       Finally
                           My.MySettings.Default.Reset()
                       End Try
                   End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsNameVersionAndCopyright()
        Dim labels As String() = Nothing
        Ui.Session(Sub(m)
                       Ui.Reply(Sub(f)
                                    labels = Ui.Controls(f).OfType(Of Label).Select(Function(l) l.Text).ToArray()
                                    Ui.Click(f, "OK")
                                End Sub)
                       m.tsmiAbout.PerformClick()
                   End Sub)
        Assert.Equal({"Folder Size Tree", "Version 1.0.0.0", "Copyright © Folder Size Tree"}, labels)
    End Sub

    <Fact>
    Public Sub LicenceKeysAreRefusedAndTheTrialLimitStays()
        Dim root As String = Ui.Make("big/b.bin=3000")
        Ui.Session(Sub(m)
                       Ui.Reply(Ui.Type("ABCD-1234"), Ui.Press("OK"), Ui.Type(""))
                       m.tsmiInput.PerformClick()
                       Assert.Equal("Please input the correct license key.", Ui.Said(1))
                       ' VerifyKey refuses the key and clears licenseType, so the field stays
                       ' empty and the label keeps the trial text.
                       Assert.Equal("", Declarer.licenseType)
                       Assert.Equal("Trial Version, Buy Now!", m.tsslLicense.Text)
                       ' While unlicensed, the file under big shows the trial text in place of its
                       ' size.
                       Assert.Equal("b.bin -- Trial Version Limitation", Ui.Node(m, root & "/big").Nodes(0).Text)
                       Dim before As Integer = Ui.Log().Length
                       m.tsmiPurchase.PerformClick()
                       m.tsslLicense.PerformClick()
                       ' The menu item and the status label each open the purchase page once.
                       Assert.Equal({"http://vendor.example/purchase.htm", "http://vendor.example/purchase.htm"}, Ui.Log().Skip(before))
                   End Sub)
    End Sub

    <Fact>
    Public Sub HelpAndLicenceMenusOpenTheVendorsPages()
        Ui.Session(Sub(m)
                       Dim before As Integer = Ui.Log().Length
                       For Each item As ToolStripItem In {m.tsmiHelp, m.tsmiSupport, m.tsmiHome, m.tsmiCHome, m.tsmiRecommend, m.tsmiHFB, m.tsmiHTwitter, m.tsmiHGP, m.tsmiRetrieve}
                           item.PerformClick()
                       Next
                       ' The pages are sorted ordinally, so the click order does not matter; the
                       ' nine items give nine pages.
                       Assert.Equal({"http://vendor.example/", "http://vendor.example/p/folder-size-tree.htm", "http://vendor.example/p/folder-size-tree.htm#instruction", "http://vendor.example/p/folder-size-tree.htm#recommend", "http://vendor.example/support.htm", "http://vendor.example/support.htm#key", "http://www.facebook.com/pages/Folder-Size-Tree/0000000000000000", "https://plus.google.com/000000000000000000000", "https://twitter.com/FolderSizeTree"}, Ui.Log().Skip(before).OrderBy(Function(l) l, StringComparer.Ordinal))
                   End Sub)
    End Sub
End Class
