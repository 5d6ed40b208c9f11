<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.ilTV = New System.Windows.Forms.ImageList(Me.components)
        Me.tv = New System.Windows.Forms.TreeView()
        Me.cmsLeft = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiRename = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPath = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRun = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiProp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ts = New System.Windows.Forms.ToolStrip()
        Me.tsddbReload = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmiReloadSel = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiReloadTree = New System.Windows.Forms.ToolStripMenuItem()
        Me.tss1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbDel = New System.Windows.Forms.ToolStripButton()
        Me.tsbRecycle = New System.Windows.Forms.ToolStripButton()
        Me.tsbCopy = New System.Windows.Forms.ToolStripButton()
        Me.tsbMove = New System.Windows.Forms.ToolStripButton()
        Me.tss2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbRename = New System.Windows.Forms.ToolStripButton()
        Me.tsbPath = New System.Windows.Forms.ToolStripButton()
        Me.tsbRun = New System.Windows.Forms.ToolStripButton()
        Me.tsbProp = New System.Windows.Forms.ToolStripButton()
        Me.tss3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbOpt = New System.Windows.Forms.ToolStripButton()
        Me.tss5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsddbLicense = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmiPurchase = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiInput = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRetrieve = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsddbHelp = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmiHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSupport = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiHome = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCHome = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiRecommend = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCheckVersion = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiHFB = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHTwitter = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiHGP = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsc = New System.Windows.Forms.ToolStripContainer()
        Me.ss = New System.Windows.Forms.StatusStrip()
        Me.tsslHL = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslSum = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslLicense = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sc = New System.Windows.Forms.SplitContainer()
        Me.lbCRS = New System.Windows.Forms.ListBox()
        Me.cmsRight = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiRecycle = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiMove = New System.Windows.Forms.ToolStripMenuItem()
        Me.lProgress = New System.Windows.Forms.Label()
        Me.tt = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmsLeft.SuspendLayout()
        Me.ts.SuspendLayout()
        Me.tsc.BottomToolStripPanel.SuspendLayout()
        Me.tsc.ContentPanel.SuspendLayout()
        Me.tsc.TopToolStripPanel.SuspendLayout()
        Me.tsc.SuspendLayout()
        Me.ss.SuspendLayout()
        Me.sc.Panel1.SuspendLayout()
        Me.sc.Panel2.SuspendLayout()
        Me.sc.SuspendLayout()
        Me.cmsRight.SuspendLayout()
        Me.SuspendLayout()
        '
        'ilTV
        '
        Me.ilTV.ImageStream = CType(resources.GetObject("ilTV.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilTV.TransparentColor = System.Drawing.Color.Transparent
        Me.ilTV.Images.SetKeyName(0, "drive.ico")
        Me.ilTV.Images.SetKeyName(1, "folder.ico")
        Me.ilTV.Images.SetKeyName(2, "file.ico")
        Me.ilTV.Images.SetKeyName(3, "rom-drive.ico")
        Me.ilTV.Images.SetKeyName(4, "network-drive16.png")
        '
        'tv
        '
        Me.tv.AccessibleDescription = ""
        Me.tv.CheckBoxes = True
        Me.tv.ContextMenuStrip = Me.cmsLeft
        Me.tv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tv.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tv.HideSelection = False
        Me.tv.ImageIndex = 0
        Me.tv.ImageList = Me.ilTV
        Me.tv.Location = New System.Drawing.Point(0, 0)
        Me.tv.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tv.Name = "tv"
        Me.tv.SelectedImageIndex = 0
        Me.tv.Size = New System.Drawing.Size(429, 485)
        Me.tv.TabIndex = 11
        '
        'cmsLeft
        '
        Me.cmsLeft.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmsLeft.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiRename, Me.tsmiPath, Me.tsmiRun, Me.tsmiProp})
        Me.cmsLeft.Name = "cms"
        Me.cmsLeft.Size = New System.Drawing.Size(311, 124)
        '
        'tsmiRename
        '
        Me.tsmiRename.Image = Global.My.Resources.Resources.rename24
        Me.tsmiRename.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiRename.Name = "tsmiRename"
        Me.tsmiRename.ShortcutKeyDisplayString = "F2"
        Me.tsmiRename.Size = New System.Drawing.Size(310, 30)
        Me.tsmiRename.Text = "Rename..."
        '
        'tsmiPath
        '
        Me.tsmiPath.Image = Global.My.Resources.Resources.get_path24
        Me.tsmiPath.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiPath.Name = "tsmiPath"
        Me.tsmiPath.ShortcutKeyDisplayString = "F4"
        Me.tsmiPath.Size = New System.Drawing.Size(310, 30)
        Me.tsmiPath.Text = "Get Full Path"
        '
        'tsmiRun
        '
        Me.tsmiRun.Image = Global.My.Resources.Resources.run24
        Me.tsmiRun.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiRun.Name = "tsmiRun"
        Me.tsmiRun.ShortcutKeyDisplayString = "F9 / Alt+Enter / Double-click"
        Me.tsmiRun.Size = New System.Drawing.Size(310, 30)
        Me.tsmiRun.Text = "Run/Open"
        '
        'tsmiProp
        '
        Me.tsmiProp.Image = Global.My.Resources.Resources.property24
        Me.tsmiProp.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiProp.Name = "tsmiProp"
        Me.tsmiProp.ShortcutKeyDisplayString = "F6"
        Me.tsmiProp.Size = New System.Drawing.Size(310, 30)
        Me.tsmiProp.Text = "Properties..."
        '
        'ts
        '
        Me.ts.Dock = System.Windows.Forms.DockStyle.None
        Me.ts.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ts.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ts.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsddbReload, Me.tss1, Me.tsbDel, Me.tsbRecycle, Me.tsbCopy, Me.tsbMove, Me.tss2, Me.tsbRename, Me.tsbPath, Me.tsbRun, Me.tsbProp, Me.tss3, Me.tsbOpt, Me.tss5, Me.tsddbLicense, Me.tsddbHelp})
        Me.ts.Location = New System.Drawing.Point(3, 0)
        Me.ts.Name = "ts"
        Me.ts.Size = New System.Drawing.Size(678, 55)
        Me.ts.TabIndex = 13
        '
        'tsddbReload
        '
        Me.tsddbReload.AutoSize = False
        Me.tsddbReload.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsddbReload.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiReloadSel, Me.tsmiReloadTree})
        Me.tsddbReload.Image = Global.My.Resources.Resources.refresh
        Me.tsddbReload.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsddbReload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsddbReload.Name = "tsddbReload"
        Me.tsddbReload.Size = New System.Drawing.Size(61, 52)
        Me.tsddbReload.ToolTipText = "Reloads resources."
        '
        'tsmiReloadSel
        '
        Me.tsmiReloadSel.Name = "tsmiReloadSel"
        Me.tsmiReloadSel.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.tsmiReloadSel.Size = New System.Drawing.Size(271, 22)
        Me.tsmiReloadSel.Text = "Reload Selected Resource"
        '
        'tsmiReloadTree
        '
        Me.tsmiReloadTree.Name = "tsmiReloadTree"
        Me.tsmiReloadTree.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.tsmiReloadTree.Size = New System.Drawing.Size(271, 22)
        Me.tsmiReloadTree.Text = "Reload Whole Resources Tree"
        '
        'tss1
        '
        Me.tss1.AutoSize = False
        Me.tss1.Name = "tss1"
        Me.tss1.Size = New System.Drawing.Size(6, 55)
        '
        'tsbDel
        '
        Me.tsbDel.AutoSize = False
        Me.tsbDel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDel.Image = Global.My.Resources.Resources.delete
        Me.tsbDel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbDel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDel.Name = "tsbDel"
        Me.tsbDel.Size = New System.Drawing.Size(52, 52)
        Me.tsbDel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.tsbDel.ToolTipText = "Permanently deletes the checked resource(s) <Shift+Del>."
        '
        'tsbRecycle
        '
        Me.tsbRecycle.AutoSize = False
        Me.tsbRecycle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRecycle.Image = Global.My.Resources.Resources.recycle
        Me.tsbRecycle.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbRecycle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRecycle.Name = "tsbRecycle"
        Me.tsbRecycle.Size = New System.Drawing.Size(52, 52)
        Me.tsbRecycle.ToolTipText = "Moves the checked resource(s) to the Recycle Bin <Del>."
        '
        'tsbCopy
        '
        Me.tsbCopy.AutoSize = False
        Me.tsbCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbCopy.Image = Global.My.Resources.Resources.copy
        Me.tsbCopy.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCopy.Name = "tsbCopy"
        Me.tsbCopy.Size = New System.Drawing.Size(52, 52)
        Me.tsbCopy.ToolTipText = "Copies the checked resource(s) to another location <Ctrl+C>."
        '
        'tsbMove
        '
        Me.tsbMove.AutoSize = False
        Me.tsbMove.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbMove.Image = Global.My.Resources.Resources.move
        Me.tsbMove.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbMove.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbMove.Name = "tsbMove"
        Me.tsbMove.Size = New System.Drawing.Size(52, 52)
        Me.tsbMove.ToolTipText = "Moves the checked resource(s) to another location <Ctrl+M>."
        '
        'tss2
        '
        Me.tss2.AutoSize = False
        Me.tss2.Name = "tss2"
        Me.tss2.Size = New System.Drawing.Size(6, 55)
        '
        'tsbRename
        '
        Me.tsbRename.AutoSize = False
        Me.tsbRename.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRename.Image = Global.My.Resources.Resources.rename
        Me.tsbRename.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbRename.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRename.Name = "tsbRename"
        Me.tsbRename.Size = New System.Drawing.Size(52, 52)
        Me.tsbRename.ToolTipText = "Renames the highlighted resource <F2>."
        '
        'tsbPath
        '
        Me.tsbPath.AutoSize = False
        Me.tsbPath.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPath.Image = Global.My.Resources.Resources.get_path
        Me.tsbPath.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbPath.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPath.Name = "tsbPath"
        Me.tsbPath.Size = New System.Drawing.Size(52, 52)
        Me.tsbPath.ToolTipText = "Copies the full path of the highlighted resource to the Clipboard <F4>."
        '
        'tsbRun
        '
        Me.tsbRun.AutoSize = False
        Me.tsbRun.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbRun.Image = Global.My.Resources.Resources.run
        Me.tsbRun.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbRun.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRun.Name = "tsbRun"
        Me.tsbRun.Size = New System.Drawing.Size(52, 52)
        Me.tsbRun.ToolTipText = "Runs/opens the highlighted resource <F9 / Alt+Enter / Double-click>."
        '
        'tsbProp
        '
        Me.tsbProp.AutoSize = False
        Me.tsbProp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbProp.Image = Global.My.Resources.Resources._property
        Me.tsbProp.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbProp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbProp.Name = "tsbProp"
        Me.tsbProp.Size = New System.Drawing.Size(52, 52)
        Me.tsbProp.ToolTipText = "Displays the properties of the highlighted resource <F6>."
        '
        'tss3
        '
        Me.tss3.AutoSize = False
        Me.tss3.Name = "tss3"
        Me.tss3.Size = New System.Drawing.Size(6, 55)
        '
        'tsbOpt
        '
        Me.tsbOpt.AutoSize = False
        Me.tsbOpt.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOpt.Image = Global.My.Resources.Resources.options
        Me.tsbOpt.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbOpt.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOpt.Name = "tsbOpt"
        Me.tsbOpt.Size = New System.Drawing.Size(52, 52)
        Me.tsbOpt.ToolTipText = "Displays and sets your preferences <F7>."
        '
        'tss5
        '
        Me.tss5.AutoSize = False
        Me.tss5.Name = "tss5"
        Me.tss5.Size = New System.Drawing.Size(6, 55)
        '
        'tsddbLicense
        '
        Me.tsddbLicense.AutoSize = False
        Me.tsddbLicense.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsddbLicense.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiPurchase, Me.tsmiInput, Me.tsmiRetrieve})
        Me.tsddbLicense.Image = Global.My.Resources.Resources.license
        Me.tsddbLicense.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsddbLicense.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsddbLicense.Name = "tsddbLicense"
        Me.tsddbLicense.Size = New System.Drawing.Size(61, 52)
        Me.tsddbLicense.ToolTipText = "Gets your license."
        '
        'tsmiPurchase
        '
        Me.tsmiPurchase.Name = "tsmiPurchase"
        Me.tsmiPurchase.Size = New System.Drawing.Size(193, 22)
        Me.tsmiPurchase.Text = "Purchase License"
        '
        'tsmiInput
        '
        Me.tsmiInput.Name = "tsmiInput"
        Me.tsmiInput.Size = New System.Drawing.Size(193, 22)
        Me.tsmiInput.Text = "Input License Key..."
        '
        'tsmiRetrieve
        '
        Me.tsmiRetrieve.Name = "tsmiRetrieve"
        Me.tsmiRetrieve.Size = New System.Drawing.Size(193, 22)
        Me.tsmiRetrieve.Text = "Retrieve License Key"
        '
        'tsddbHelp
        '
        Me.tsddbHelp.AutoSize = False
        Me.tsddbHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsddbHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiHelp, Me.tsmiSupport, Me.ToolStripSeparator3, Me.tsmiHome, Me.tsmiCHome, Me.ToolStripSeparator2, Me.tsmiRecommend, Me.tsmiCheckVersion, Me.ToolStripSeparator4, Me.tsmiHFB, Me.tsmiHTwitter, Me.tsmiHGP, Me.ToolStripSeparator1, Me.tsmiAbout})
        Me.tsddbHelp.Image = Global.My.Resources.Resources.help
        Me.tsddbHelp.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsddbHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsddbHelp.Name = "tsddbHelp"
        Me.tsddbHelp.Size = New System.Drawing.Size(61, 52)
        Me.tsddbHelp.ToolTipText = "Help."
        '
        'tsmiHelp
        '
        Me.tsmiHelp.Name = "tsmiHelp"
        Me.tsmiHelp.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.tsmiHelp.Size = New System.Drawing.Size(208, 22)
        Me.tsmiHelp.Text = "Online Help"
        '
        'tsmiSupport
        '
        Me.tsmiSupport.Name = "tsmiSupport"
        Me.tsmiSupport.Size = New System.Drawing.Size(208, 22)
        Me.tsmiSupport.Text = "Request Support"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(205, 6)
        '
        'tsmiHome
        '
        Me.tsmiHome.Name = "tsmiHome"
        Me.tsmiHome.Size = New System.Drawing.Size(208, 22)
        Me.tsmiHome.Text = "Product Homepage"
        '
        'tsmiCHome
        '
        Me.tsmiCHome.Name = "tsmiCHome"
        Me.tsmiCHome.Size = New System.Drawing.Size(208, 22)
        Me.tsmiCHome.Text = "Company Homepage"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(205, 6)
        '
        'tsmiRecommend
        '
        Me.tsmiRecommend.Name = "tsmiRecommend"
        Me.tsmiRecommend.Size = New System.Drawing.Size(208, 22)
        Me.tsmiRecommend.Text = "Recommend to Friends"
        '
        'tsmiCheckVersion
        '
        Me.tsmiCheckVersion.Name = "tsmiCheckVersion"
        Me.tsmiCheckVersion.Size = New System.Drawing.Size(208, 22)
        Me.tsmiCheckVersion.Text = "Check Latest Version"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(205, 6)
        '
        'tsmiHFB
        '
        Me.tsmiHFB.Name = "tsmiHFB"
        Me.tsmiHFB.Size = New System.Drawing.Size(208, 22)
        Me.tsmiHFB.Text = "Find Us on facebook"
        '
        'tsmiHTwitter
        '
        Me.tsmiHTwitter.Name = "tsmiHTwitter"
        Me.tsmiHTwitter.Size = New System.Drawing.Size(208, 22)
        Me.tsmiHTwitter.Text = "Find Us on Twitter"
        '
        'tsmiHGP
        '
        Me.tsmiHGP.Name = "tsmiHGP"
        Me.tsmiHGP.Size = New System.Drawing.Size(208, 22)
        Me.tsmiHGP.Text = "Find Us on Google+"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(205, 6)
        '
        'tsmiAbout
        '
        Me.tsmiAbout.Name = "tsmiAbout"
        Me.tsmiAbout.Size = New System.Drawing.Size(208, 22)
        Me.tsmiAbout.Text = "About Folder Size Tree"
        '
        'tsc
        '
        '
        'tsc.BottomToolStripPanel
        '
        Me.tsc.BottomToolStripPanel.Controls.Add(Me.ss)
        '
        'tsc.ContentPanel
        '
        Me.tsc.ContentPanel.Controls.Add(Me.sc)
        Me.tsc.ContentPanel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tsc.ContentPanel.Size = New System.Drawing.Size(784, 485)
        Me.tsc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tsc.Location = New System.Drawing.Point(0, 0)
        Me.tsc.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.tsc.Name = "tsc"
        Me.tsc.Size = New System.Drawing.Size(784, 567)
        Me.tsc.TabIndex = 14
        '
        'tsc.TopToolStripPanel
        '
        Me.tsc.TopToolStripPanel.Controls.Add(Me.ts)
        '
        'ss
        '
        Me.ss.Dock = System.Windows.Forms.DockStyle.None
        Me.ss.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.ss.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslHL, Me.tsslSum, Me.tsslLicense})
        Me.ss.Location = New System.Drawing.Point(0, 0)
        Me.ss.Name = "ss"
        Me.ss.Size = New System.Drawing.Size(784, 27)
        Me.ss.TabIndex = 134
        Me.ss.Text = "ss"
        '
        'tsslHL
        '
        Me.tsslHL.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.tsslHL.Name = "tsslHL"
        Me.tsslHL.Size = New System.Drawing.Size(146, 22)
        Me.tsslHL.Text = "Highlighted Node: None"
        '
        'tsslSum
        '
        Me.tsslSum.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.tsslSum.ForeColor = System.Drawing.Color.Blue
        Me.tsslSum.Name = "tsslSum"
        Me.tsslSum.Size = New System.Drawing.Size(435, 22)
        Me.tsslSum.Spring = True
        Me.tsslSum.Text = "Checked Resource(s): None."
        '
        'tsslLicense
        '
        Me.tsslLicense.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.tsslLicense.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.tsslLicense.ForeColor = System.Drawing.Color.Blue
        Me.tsslLicense.IsLink = True
        Me.tsslLicense.LinkColor = System.Drawing.Color.Red
        Me.tsslLicense.Name = "tsslLicense"
        Me.tsslLicense.Size = New System.Drawing.Size(188, 22)
        Me.tsslLicense.Text = "Trial Version, Buy Now!"
        '
        'sc
        '
        Me.sc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sc.Location = New System.Drawing.Point(0, 0)
        Me.sc.Name = "sc"
        '
        'sc.Panel1
        '
        Me.sc.Panel1.Controls.Add(Me.tv)
        Me.sc.Panel1MinSize = 69
        '
        'sc.Panel2
        '
        Me.sc.Panel2.Controls.Add(Me.lbCRS)
        Me.sc.Panel2MinSize = 69
        Me.sc.Size = New System.Drawing.Size(784, 485)
        Me.sc.SplitterDistance = 429
        Me.sc.SplitterWidth = 2
        Me.sc.TabIndex = 12
        '
        'lbCRS
        '
        Me.lbCRS.ContextMenuStrip = Me.cmsRight
        Me.lbCRS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbCRS.ForeColor = System.Drawing.Color.Blue
        Me.lbCRS.FormattingEnabled = True
        Me.lbCRS.ItemHeight = 16
        Me.lbCRS.Items.AddRange(New Object() {"Checked Node(s). <Click> (Un)select, <Ctrl+D> Remove"})
        Me.lbCRS.Location = New System.Drawing.Point(0, 0)
        Me.lbCRS.Name = "lbCRS"
        Me.lbCRS.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lbCRS.Size = New System.Drawing.Size(353, 484)
        Me.lbCRS.TabIndex = 13
        '
        'cmsRight
        '
        Me.cmsRight.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmsRight.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiDel, Me.tsmiRecycle, Me.tsmiCopy, Me.tsmiMove})
        Me.cmsRight.Name = "cms"
        Me.cmsRight.Size = New System.Drawing.Size(228, 124)
        '
        'tsmiDel
        '
        Me.tsmiDel.Image = Global.My.Resources.Resources.delete24
        Me.tsmiDel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiDel.Name = "tsmiDel"
        Me.tsmiDel.ShortcutKeyDisplayString = "Shift+Del"
        Me.tsmiDel.Size = New System.Drawing.Size(227, 30)
        Me.tsmiDel.Text = "Delete"
        '
        'tsmiRecycle
        '
        Me.tsmiRecycle.Image = Global.My.Resources.Resources.recycle24
        Me.tsmiRecycle.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiRecycle.Name = "tsmiRecycle"
        Me.tsmiRecycle.ShortcutKeyDisplayString = "Del"
        Me.tsmiRecycle.Size = New System.Drawing.Size(227, 30)
        Me.tsmiRecycle.Text = "Move to Recycle Bin"
        '
        'tsmiCopy
        '
        Me.tsmiCopy.Image = Global.My.Resources.Resources.copy24
        Me.tsmiCopy.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiCopy.Name = "tsmiCopy"
        Me.tsmiCopy.ShortcutKeyDisplayString = "Ctrl+C"
        Me.tsmiCopy.Size = New System.Drawing.Size(227, 30)
        Me.tsmiCopy.Text = "Copy to Folder..."
        '
        'tsmiMove
        '
        Me.tsmiMove.Image = Global.My.Resources.Resources.move24
        Me.tsmiMove.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsmiMove.Name = "tsmiMove"
        Me.tsmiMove.ShortcutKeyDisplayString = "Ctrl+M"
        Me.tsmiMove.Size = New System.Drawing.Size(227, 30)
        Me.tsmiMove.Text = "Move to Folder..."
        '
        'lProgress
        '
        Me.lProgress.AutoSize = True
        Me.lProgress.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lProgress.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lProgress.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lProgress.ForeColor = System.Drawing.Color.Yellow
        Me.lProgress.Location = New System.Drawing.Point(237, 302)
        Me.lProgress.Name = "lProgress"
        Me.lProgress.Size = New System.Drawing.Size(311, 35)
        Me.lProgress.TabIndex = 132
        Me.lProgress.Text = "Testing, please wait..."
        Me.lProgress.Visible = False
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 567)
        Me.Controls.Add(Me.lProgress)
        Me.Controls.Add(Me.tsc)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Folder Size Tree"
        Me.cmsLeft.ResumeLayout(False)
        Me.ts.ResumeLayout(False)
        Me.ts.PerformLayout()
        Me.tsc.BottomToolStripPanel.ResumeLayout(False)
        Me.tsc.BottomToolStripPanel.PerformLayout()
        Me.tsc.ContentPanel.ResumeLayout(False)
        Me.tsc.TopToolStripPanel.ResumeLayout(False)
        Me.tsc.TopToolStripPanel.PerformLayout()
        Me.tsc.ResumeLayout(False)
        Me.tsc.PerformLayout()
        Me.ss.ResumeLayout(False)
        Me.ss.PerformLayout()
        Me.sc.Panel1.ResumeLayout(False)
        Me.sc.Panel2.ResumeLayout(False)
        Me.sc.ResumeLayout(False)
        Me.cmsRight.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ilTV As System.Windows.Forms.ImageList
    Friend WithEvents ts As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbRecycle As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbRun As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbProp As System.Windows.Forms.ToolStripButton
    Friend WithEvents tss1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tss2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tv As System.Windows.Forms.TreeView
    Friend WithEvents tss3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbOpt As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsc As System.Windows.Forms.ToolStripContainer
    Friend WithEvents tsbCopy As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbMove As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbPath As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmsLeft As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiPath As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRun As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiProp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lProgress As System.Windows.Forms.Label
    Friend WithEvents tss5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsddbLicense As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsddbHelp As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmiPurchase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiInput As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRetrieve As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRecommend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSupport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHome As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCheckVersion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsddbReload As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmiReloadSel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiReloadTree As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHFB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHTwitter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiHGP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiCHome As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbRename As System.Windows.Forms.ToolStripButton
    Friend WithEvents sc As System.Windows.Forms.SplitContainer
    Friend WithEvents ss As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslHL As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lbCRS As System.Windows.Forms.ListBox
    Friend WithEvents tt As System.Windows.Forms.ToolTip
    Friend WithEvents tsslSum As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cmsRight As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiDel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRecycle As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiMove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRename As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsslLicense As System.Windows.Forms.ToolStripStatusLabel
End Class
