Partial Class Form1
    Inherits DevExpress.XtraBars.FluentDesignSystem.FluentDesignForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, Nothing, False, False)
        Dim SimpleContextButton1 As DevExpress.Utils.SimpleContextButton = New DevExpress.Utils.SimpleContextButton()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim ImageListBoxItemImageOptions1 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions2 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions3 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions4 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions5 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions6 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions7 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions8 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions9 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions10 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions11 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions12 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions13 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions14 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions15 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions16 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions17 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions18 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions19 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions20 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions21 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions22 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions23 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions24 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions25 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions26 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions27 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions28 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions29 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions30 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions31 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions32 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions33 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions34 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions35 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions36 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions37 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions38 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions39 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions40 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions41 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions42 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions43 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions44 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions45 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions46 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions47 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions48 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions49 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions50 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions51 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions52 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions53 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions54 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions55 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions56 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions57 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions58 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions59 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim ImageListBoxItemImageOptions60 As DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions = New DevExpress.XtraEditors.Controls.ImageListBoxItemImageOptions()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.ImageListBoxControl1 = New DevExpress.XtraEditors.ImageListBoxControl()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.SearchControl1 = New DevExpress.XtraEditors.SearchControl()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.BarLargeButtonItem1 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.BarLargeButtonItem2 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.BarLargeButtonItem3 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.BarLargeButtonItem4 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.BarLargeButtonItem8 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.BarLargeButtonItem5 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.BarLargeButtonItem6 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.BarLargeButtonItem7 = New DevExpress.XtraBars.BarLargeButtonItem()
        Me.BarCheckItem1 = New DevExpress.XtraBars.BarCheckItem()
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.lblfilename = New DevExpress.XtraBars.BarStaticItem()
        Me.StatusLabel = New DevExpress.XtraBars.BarStaticItem()
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemProgressBar1 = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarLinkContainerItem1 = New DevExpress.XtraBars.BarLinkContainerItem()
        Me.BarToggleSwitchItem1 = New DevExpress.XtraBars.BarToggleSwitchItem()
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.FluentDesignFormContainer1 = New DevExpress.XtraBars.FluentDesignSystem.FluentDesignFormContainer()
        Me.FluentDesignFormControl1 = New DevExpress.XtraBars.FluentDesignSystem.FluentDesignFormControl()
        Me.SkinPaletteDropDownButtonItem1 = New DevExpress.XtraBars.SkinPaletteDropDownButtonItem()
        Me.SkinDropDownButtonItem1 = New DevExpress.XtraBars.SkinDropDownButtonItem()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.ImageListBoxControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FluentDesignFormControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplashScreenManager1
        '
        SplashScreenManager1.ClosingDelay = 2000
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.ImageListBoxControl1)
        Me.GroupControl1.Controls.Add(Me.SearchControl1)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl1.Location = New System.Drawing.Point(0, 127)
        Me.GroupControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(1211, 541)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.Text = "Email Account Type Name"
        '
        'ImageListBoxControl1
        '
        Me.ImageListBoxControl1.Appearance.BackColor = System.Drawing.Color.GhostWhite
        Me.ImageListBoxControl1.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImageListBoxControl1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.ImageListBoxControl1.Appearance.Options.UseBackColor = True
        Me.ImageListBoxControl1.Appearance.Options.UseFont = True
        Me.ImageListBoxControl1.Appearance.Options.UseForeColor = True
        Me.ImageListBoxControl1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ImageListBoxControl1.ContextButtonOptions.AllowGlyphSkinning = True
        Me.ImageListBoxControl1.ContextButtonOptions.AnimationType = DevExpress.Utils.ContextAnimationType.AnimateAllContent
        Me.ImageListBoxControl1.ContextButtonOptions.NormalStateOpacity = 0.45!
        SimpleContextButton1.AlignmentOptions.Panel = DevExpress.Utils.ContextItemPanel.Far
        SimpleContextButton1.AlignmentOptions.Position = DevExpress.Utils.ContextItemPosition.Far
        SimpleContextButton1.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[False]
        SimpleContextButton1.AnimationType = DevExpress.Utils.ContextAnimationType.AnimateFadeInOut
        SimpleContextButton1.AppearanceHover.BackColor2 = System.Drawing.Color.Red
        SimpleContextButton1.AppearanceHover.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        SimpleContextButton1.AppearanceHover.ForeColor = System.Drawing.Color.White
        SimpleContextButton1.AppearanceHover.Options.UseFont = True
        SimpleContextButton1.AppearanceHover.Options.UseForeColor = True
        SimpleContextButton1.AppearanceNormal.ForeColor = System.Drawing.Color.Black
        SimpleContextButton1.AppearanceNormal.Options.UseForeColor = True
        SimpleContextButton1.Caption = "Open List"
        SimpleContextButton1.Id = New System.Guid("f2768185-2c1b-4d59-a33b-787b2d082e66")
        SimpleContextButton1.ImageOptionsCollection.ItemHovered.SvgImage = CType(resources.GetObject("resource.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        SimpleContextButton1.ImageOptionsCollection.ItemNormal.SvgImage = CType(resources.GetObject("resource.SvgImage1"), DevExpress.Utils.Svg.SvgImage)
        SimpleContextButton1.Name = "SimpleContextButton"
        SimpleContextButton1.Visibility = DevExpress.Utils.ContextItemVisibility.Visible
        Me.ImageListBoxControl1.ContextButtons.Add(SimpleContextButton1)
        Me.ImageListBoxControl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImageListBoxControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ImageListBoxControl1.HighlightedItemStyle = DevExpress.XtraEditors.HighlightStyle.Format
        Me.ImageListBoxControl1.HorizontalScrollbar = True
        Me.ImageListBoxControl1.HotTrackItems = True
        Me.ImageListBoxControl1.ImageList = Me.ImageList1
        Me.ImageListBoxControl1.IncrementalSearch = True
        Me.ImageListBoxControl1.ItemHeight = 43
        ImageListBoxItemImageOptions1.ImageIndex = 13
        ImageListBoxItemImageOptions2.ImageIndex = 7
        ImageListBoxItemImageOptions3.ImageIndex = 15
        ImageListBoxItemImageOptions4.ImageIndex = 10
        ImageListBoxItemImageOptions5.ImageIndex = 0
        ImageListBoxItemImageOptions6.ImageIndex = 55
        ImageListBoxItemImageOptions7.ImageIndex = 18
        ImageListBoxItemImageOptions8.ImageIndex = 1
        ImageListBoxItemImageOptions9.ImageIndex = 2
        ImageListBoxItemImageOptions10.ImageIndex = 56
        ImageListBoxItemImageOptions11.ImageIndex = 57
        ImageListBoxItemImageOptions12.ImageIndex = 54
        ImageListBoxItemImageOptions13.ImageIndex = 53
        ImageListBoxItemImageOptions14.ImageIndex = 52
        ImageListBoxItemImageOptions15.ImageIndex = 58
        ImageListBoxItemImageOptions16.ImageIndex = 69
        ImageListBoxItemImageOptions17.ImageIndex = 21
        ImageListBoxItemImageOptions18.ImageIndex = 51
        ImageListBoxItemImageOptions19.ImageIndex = 16
        ImageListBoxItemImageOptions20.ImageIndex = 19
        ImageListBoxItemImageOptions21.ImageIndex = 59
        ImageListBoxItemImageOptions22.ImageIndex = 50
        ImageListBoxItemImageOptions23.ImageIndex = 17
        ImageListBoxItemImageOptions24.ImageIndex = 60
        ImageListBoxItemImageOptions25.ImageIndex = 12
        ImageListBoxItemImageOptions26.ImageIndex = 3
        ImageListBoxItemImageOptions27.ImageIndex = 3
        ImageListBoxItemImageOptions28.ImageIndex = 49
        ImageListBoxItemImageOptions29.ImageIndex = 22
        ImageListBoxItemImageOptions30.ImageIndex = 48
        ImageListBoxItemImageOptions31.ImageIndex = 61
        ImageListBoxItemImageOptions32.ImageIndex = 62
        ImageListBoxItemImageOptions33.ImageIndex = 65
        ImageListBoxItemImageOptions34.ImageIndex = 68
        ImageListBoxItemImageOptions35.ImageIndex = 14
        ImageListBoxItemImageOptions36.ImageIndex = 47
        ImageListBoxItemImageOptions37.ImageIndex = 20
        ImageListBoxItemImageOptions38.ImageIndex = 23
        ImageListBoxItemImageOptions39.ImageIndex = 4
        ImageListBoxItemImageOptions40.ImageIndex = 46
        ImageListBoxItemImageOptions41.ImageIndex = 5
        ImageListBoxItemImageOptions42.ImageIndex = 6
        ImageListBoxItemImageOptions43.ImageIndex = 11
        ImageListBoxItemImageOptions44.ImageIndex = 45
        ImageListBoxItemImageOptions45.ImageIndex = 70
        ImageListBoxItemImageOptions46.ImageIndex = 8
        ImageListBoxItemImageOptions47.ImageIndex = 1
        ImageListBoxItemImageOptions48.ImageIndex = 44
        ImageListBoxItemImageOptions49.ImageIndex = 43
        ImageListBoxItemImageOptions50.ImageIndex = 63
        ImageListBoxItemImageOptions51.ImageIndex = 42
        ImageListBoxItemImageOptions52.ImageIndex = 64
        ImageListBoxItemImageOptions53.ImageIndex = 42
        ImageListBoxItemImageOptions54.ImageIndex = 24
        ImageListBoxItemImageOptions55.ImageIndex = 41
        ImageListBoxItemImageOptions56.ImageIndex = 25
        ImageListBoxItemImageOptions57.ImageIndex = 27
        ImageListBoxItemImageOptions58.ImageIndex = 26
        ImageListBoxItemImageOptions59.ImageIndex = 66
        ImageListBoxItemImageOptions60.ImageIndex = 67
        Me.ImageListBoxControl1.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageListBoxItem() {New DevExpress.XtraEditors.Controls.ImageListBoxItem("Hotmail ", "", ImageListBoxItemImageOptions1, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Office365 ", "", ImageListBoxItemImageOptions2, "office"), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Outlook ", "", ImageListBoxItemImageOptions3, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Yahoo ", "", ImageListBoxItemImageOptions4, "yahoo"), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Gmail ", "", ImageListBoxItemImageOptions5, "gmail"), New DevExpress.XtraEditors.Controls.ImageListBoxItem("163 ", "", ImageListBoxItemImageOptions6, "163"), New DevExpress.XtraEditors.Controls.ImageListBoxItem("1and1 ", "", ImageListBoxItemImageOptions7, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("263 ", "", ImageListBoxItemImageOptions8, "263"), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Aliyun ", "", ImageListBoxItemImageOptions9, "aliyun"), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Amazon ", "", ImageListBoxItemImageOptions10, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Anazana ", "", ImageListBoxItemImageOptions11, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("AOL ", "", ImageListBoxItemImageOptions12, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("ARSMTP ", "", ImageListBoxItemImageOptions13, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Aruba ", "", ImageListBoxItemImageOptions14, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Att.Net ", "", ImageListBoxItemImageOptions15, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Barracuda ", "", ImageListBoxItemImageOptions16, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("ChinaEmail ", "", ImageListBoxItemImageOptions17, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("CN4E ", "", ImageListBoxItemImageOptions18, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Comcast ", "", ImageListBoxItemImageOptions19, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Coremail ", "", ImageListBoxItemImageOptions20, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Coxmail ", "", ImageListBoxItemImageOptions21, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("DomainLocalHost ", "", ImageListBoxItemImageOptions22, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Earthlink ", "", ImageListBoxItemImageOptions23, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Global Mail", "", ImageListBoxItemImageOptions24, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("GMX ", "", ImageListBoxItemImageOptions25, "gmx"), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Godaddy ", "", ImageListBoxItemImageOptions26, "godaddy"), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Godaddy Office", "", ImageListBoxItemImageOptions27, "godaddyoffice"), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Hibox ", "", ImageListBoxItemImageOptions28, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Hinet ", "", ImageListBoxItemImageOptions29, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Hiworks ", "", ImageListBoxItemImageOptions30, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("iCloud ", "", ImageListBoxItemImageOptions31, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("iinet ", "", ImageListBoxItemImageOptions32, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("ionos", "", ImageListBoxItemImageOptions33, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Kundenserver", "", ImageListBoxItemImageOptions34, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Mail.RU ", "", ImageListBoxItemImageOptions35, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Mailplug ", "", ImageListBoxItemImageOptions36, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Mimecast ", "", ImageListBoxItemImageOptions37, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Mweb ", "", ImageListBoxItemImageOptions38, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("NameCheap ", "", ImageListBoxItemImageOptions39, "namecheap"), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Naver ", "", ImageListBoxItemImageOptions40, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("NetEase ", "", ImageListBoxItemImageOptions41, "netease"), New DevExpress.XtraEditors.Controls.ImageListBoxItem("NetworkSolutions ", "", ImageListBoxItemImageOptions42, "networksolution"), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Others ", "", ImageListBoxItemImageOptions43, "others"), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Protonmail ", "", ImageListBoxItemImageOptions44, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("ProofPoint Hosted ", "", ImageListBoxItemImageOptions45, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("qq ", "", ImageListBoxItemImageOptions46, "qq"), New DevExpress.XtraEditors.Controls.ImageListBoxItem("RackSpace ", "", ImageListBoxItemImageOptions47, "rackspace"), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Rediffmailpro ", "", ImageListBoxItemImageOptions48, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Register.it ", "", ImageListBoxItemImageOptions49, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("rr ", "", ImageListBoxItemImageOptions50, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Serviciodecorreo ", "", ImageListBoxItemImageOptions51, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Sina Mail", "", ImageListBoxItemImageOptions52, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Strato ", "", ImageListBoxItemImageOptions53, "strato"), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Synaq ", "", ImageListBoxItemImageOptions54, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Yandex ", "", ImageListBoxItemImageOptions55, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Yizhigher ", "", ImageListBoxItemImageOptions56, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Zimbra Hosted ", "", ImageListBoxItemImageOptions57, "Zimbra"), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Zmail ", "", ImageListBoxItemImageOptions58, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Serverdata", "", ImageListBoxItemImageOptions59, Nothing), New DevExpress.XtraEditors.Controls.ImageListBoxItem("Worksmobile", "", ImageListBoxItemImageOptions60, Nothing)})
        Me.ImageListBoxControl1.Location = New System.Drawing.Point(2, 78)
        Me.ImageListBoxControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.ImageListBoxControl1.Name = "ImageListBoxControl1"
        Me.ImageListBoxControl1.Size = New System.Drawing.Size(1207, 461)
        Me.ImageListBoxControl1.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "gmailico.png")
        Me.ImageList1.Images.SetKeyName(1, "263.png")
        Me.ImageList1.Images.SetKeyName(2, "aliyun.png")
        Me.ImageList1.Images.SetKeyName(3, "godaddy.png")
        Me.ImageList1.Images.SetKeyName(4, "namecheap.png")
        Me.ImageList1.Images.SetKeyName(5, "netease.png")
        Me.ImageList1.Images.SetKeyName(6, "network-solutions.png")
        Me.ImageList1.Images.SetKeyName(7, "office365.png")
        Me.ImageList1.Images.SetKeyName(8, "qq.png")
        Me.ImageList1.Images.SetKeyName(9, "rackspace.png")
        Me.ImageList1.Images.SetKeyName(10, "yahoo.png")
        Me.ImageList1.Images.SetKeyName(11, "1.png")
        Me.ImageList1.Images.SetKeyName(12, "gmx.png")
        Me.ImageList1.Images.SetKeyName(13, "Live_Hotmail.png")
        Me.ImageList1.Images.SetKeyName(14, "mail-ru.png")
        Me.ImageList1.Images.SetKeyName(15, "Outlook-512.png")
        Me.ImageList1.Images.SetKeyName(16, "comcast-logo.jpg")
        Me.ImageList1.Images.SetKeyName(17, "earthlink-logo.jpg")
        Me.ImageList1.Images.SetKeyName(18, "1and116.jpg")
        Me.ImageList1.Images.SetKeyName(19, "icoremail16.jpg")
        Me.ImageList1.Images.SetKeyName(20, "mimecast16.jpg")
        Me.ImageList1.Images.SetKeyName(21, "chinaemail.jpg")
        Me.ImageList1.Images.SetKeyName(22, "hinet.jpg")
        Me.ImageList1.Images.SetKeyName(23, "mweb.jpg")
        Me.ImageList1.Images.SetKeyName(24, "synaq.jpg")
        Me.ImageList1.Images.SetKeyName(25, "yizhigher.jpg")
        Me.ImageList1.Images.SetKeyName(26, "zmail.jpg")
        Me.ImageList1.Images.SetKeyName(27, "zimbralogo_opt.jpg")
        Me.ImageList1.Images.SetKeyName(28, "aol.jpg")
        Me.ImageList1.Images.SetKeyName(29, "arsmtp.jpg")
        Me.ImageList1.Images.SetKeyName(30, "aruba.jpg")
        Me.ImageList1.Images.SetKeyName(31, "cn4e.jpg")
        Me.ImageList1.Images.SetKeyName(32, "domainlocalhost.jpg")
        Me.ImageList1.Images.SetKeyName(33, "hibox.jpg")
        Me.ImageList1.Images.SetKeyName(34, "hiworks.jpg")
        Me.ImageList1.Images.SetKeyName(35, "mailplug.jpg")
        Me.ImageList1.Images.SetKeyName(36, "naver.jpg")
        Me.ImageList1.Images.SetKeyName(37, "protonmail.jpg")
        Me.ImageList1.Images.SetKeyName(38, "rediffmailpro.jpg")
        Me.ImageList1.Images.SetKeyName(39, "register.it.jpg")
        Me.ImageList1.Images.SetKeyName(40, "serviciodecorreo.jpg")
        Me.ImageList1.Images.SetKeyName(41, "yandex.jpg")
        Me.ImageList1.Images.SetKeyName(42, "serviciodecorreo.jpg")
        Me.ImageList1.Images.SetKeyName(43, "register.it.jpg")
        Me.ImageList1.Images.SetKeyName(44, "rediffmailpro.jpg")
        Me.ImageList1.Images.SetKeyName(45, "protonmail.jpg")
        Me.ImageList1.Images.SetKeyName(46, "naver.jpg")
        Me.ImageList1.Images.SetKeyName(47, "mailplug.jpg")
        Me.ImageList1.Images.SetKeyName(48, "hiworks.jpg")
        Me.ImageList1.Images.SetKeyName(49, "hibox.jpg")
        Me.ImageList1.Images.SetKeyName(50, "domainlocalhost.jpg")
        Me.ImageList1.Images.SetKeyName(51, "cn4e.jpg")
        Me.ImageList1.Images.SetKeyName(52, "aruba.jpg")
        Me.ImageList1.Images.SetKeyName(53, "arsmtp.jpg")
        Me.ImageList1.Images.SetKeyName(54, "aol.jpg")
        Me.ImageList1.Images.SetKeyName(55, "163.png")
        Me.ImageList1.Images.SetKeyName(56, "Amazon.png")
        Me.ImageList1.Images.SetKeyName(57, "anazana.png")
        Me.ImageList1.Images.SetKeyName(58, "att.net.png")
        Me.ImageList1.Images.SetKeyName(59, "coxmail.png")
        Me.ImageList1.Images.SetKeyName(60, "global-mail.png")
        Me.ImageList1.Images.SetKeyName(61, "icloud.png")
        Me.ImageList1.Images.SetKeyName(62, "iinet.png")
        Me.ImageList1.Images.SetKeyName(63, "rr.png")
        Me.ImageList1.Images.SetKeyName(64, "Sina-mail..png")
        Me.ImageList1.Images.SetKeyName(65, "ionos 16 x16.png")
        Me.ImageList1.Images.SetKeyName(66, "serverdata 16 x16.png")
        Me.ImageList1.Images.SetKeyName(67, "worksmobile 16 x16.png")
        Me.ImageList1.Images.SetKeyName(68, "kundenserver.png")
        '
        'SearchControl1
        '
        Me.SearchControl1.Client = Me.ImageListBoxControl1
        Me.SearchControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.SearchControl1.EditValue = ""
        Me.SearchControl1.Location = New System.Drawing.Point(2, 36)
        Me.SearchControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.SearchControl1.MenuManager = Me.BarManager1
        Me.SearchControl1.Name = "SearchControl1"
        Me.SearchControl1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SearchControl1.Properties.Appearance.Options.UseFont = True
        Me.SearchControl1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Repository.ClearButton()})
        Me.SearchControl1.Properties.Client = Me.ImageListBoxControl1
        Me.SearchControl1.Properties.ShowSearchButton = False
        Me.SearchControl1.Size = New System.Drawing.Size(1207, 42)
        Me.SearchControl1.TabIndex = 1
        '
        'BarManager1
        '
        Me.BarManager1.AllowQuickCustomization = False
        Me.BarManager1.AllowShowToolbarsPopup = False
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1, Me.Bar2})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BarButtonItem1, Me.BarLargeButtonItem1, Me.BarLargeButtonItem2, Me.BarLargeButtonItem3, Me.BarLargeButtonItem4, Me.BarLargeButtonItem5, Me.BarLargeButtonItem6, Me.BarLargeButtonItem7, Me.BarLargeButtonItem8, Me.BarStaticItem1, Me.BarLinkContainerItem1, Me.lblfilename, Me.BarEditItem1, Me.StatusLabel, Me.BarToggleSwitchItem1, Me.BarCheckItem1})
        Me.BarManager1.MaxItemId = 20
        Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemProgressBar1})
        Me.BarManager1.StatusBar = Me.Bar2
        Me.BarManager1.UseAltKeyForMenu = False
        Me.BarManager1.UseF10KeyForMenu = False
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Top
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarLargeButtonItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarLargeButtonItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.BarLargeButtonItem3), New DevExpress.XtraBars.LinkPersistInfo(Me.BarLargeButtonItem4, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarLargeButtonItem8), New DevExpress.XtraBars.LinkPersistInfo(Me.BarLargeButtonItem5), New DevExpress.XtraBars.LinkPersistInfo(Me.BarLargeButtonItem6), New DevExpress.XtraBars.LinkPersistInfo(Me.BarLargeButtonItem7, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarCheckItem1, True)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.Text = "Tools"
        '
        'BarLargeButtonItem1
        '
        Me.BarLargeButtonItem1.Caption = "Open Email List"
        Me.BarLargeButtonItem1.Id = 1
        Me.BarLargeButtonItem1.ImageOptions.SvgImage = CType(resources.GetObject("BarLargeButtonItem1.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarLargeButtonItem1.LargeGlyphHot = CType(resources.GetObject("BarLargeButtonItem1.LargeGlyphHot"), System.Drawing.Image)
        Me.BarLargeButtonItem1.Name = "BarLargeButtonItem1"
        '
        'BarLargeButtonItem2
        '
        Me.BarLargeButtonItem2.Caption = "Start Task"
        Me.BarLargeButtonItem2.Id = 2
        Me.BarLargeButtonItem2.ImageOptions.SvgImage = CType(resources.GetObject("BarLargeButtonItem2.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarLargeButtonItem2.Name = "BarLargeButtonItem2"
        '
        'BarLargeButtonItem3
        '
        Me.BarLargeButtonItem3.Caption = "Save List"
        Me.BarLargeButtonItem3.Id = 3
        Me.BarLargeButtonItem3.ImageOptions.SvgImage = CType(resources.GetObject("BarLargeButtonItem3.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarLargeButtonItem3.Name = "BarLargeButtonItem3"
        '
        'BarLargeButtonItem4
        '
        Me.BarLargeButtonItem4.Caption = "Clear All"
        Me.BarLargeButtonItem4.Id = 4
        Me.BarLargeButtonItem4.ImageOptions.SvgImage = CType(resources.GetObject("BarLargeButtonItem4.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarLargeButtonItem4.Name = "BarLargeButtonItem4"
        '
        'BarLargeButtonItem8
        '
        Me.BarLargeButtonItem8.Caption = "Learned Cache"
        Me.BarLargeButtonItem8.Id = 19
        Me.BarLargeButtonItem8.ImageOptions.SvgImage = CType(resources.GetObject("BarLargeButtonItem8.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarLargeButtonItem8.Name = "BarLargeButtonItem8"
        '
        'BarLargeButtonItem5
        '
        Me.BarLargeButtonItem5.Caption = "Register"
        Me.BarLargeButtonItem5.Id = 5
        Me.BarLargeButtonItem5.ImageOptions.SvgImage = CType(resources.GetObject("BarLargeButtonItem5.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarLargeButtonItem5.Name = "BarLargeButtonItem5"
        '
        'BarLargeButtonItem6
        '
        Me.BarLargeButtonItem6.Caption = "Buy Now"
        Me.BarLargeButtonItem6.Id = 6
        Me.BarLargeButtonItem6.ImageOptions.SvgImage = CType(resources.GetObject("BarLargeButtonItem6.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarLargeButtonItem6.Name = "BarLargeButtonItem6"
        '
        'BarLargeButtonItem7
        '
        Me.BarLargeButtonItem7.Caption = "Cancel Task"
        Me.BarLargeButtonItem7.Enabled = False
        Me.BarLargeButtonItem7.Id = 7
        Me.BarLargeButtonItem7.ImageOptions.SvgImage = CType(resources.GetObject("BarLargeButtonItem7.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarLargeButtonItem7.Name = "BarLargeButtonItem7"
        '
        'BarCheckItem1
        '
        Me.BarCheckItem1.Caption = "Judger"
        Me.BarCheckItem1.Id = 17
        Me.BarCheckItem1.ImageOptions.Image = CType(resources.GetObject("BarCheckItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarCheckItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarCheckItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.BarCheckItem1.Name = "BarCheckItem1"
        Me.BarCheckItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        ToolTipTitleItem1.Text = "Zimbra Email Judger"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "If enabled then the software will detect an email whether it is zimbra hosted or " &
    "not. If hosted then the email will be saved in Zimbra Hosted category."
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.BarCheckItem1.SuperTip = SuperToolTip1
        '
        'Bar2
        '
        Me.Bar2.BarName = "Custom 3"
        Me.Bar2.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.All
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BarStaticItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.lblfilename), New DevExpress.XtraBars.LinkPersistInfo(Me.StatusLabel), New DevExpress.XtraBars.LinkPersistInfo(Me.BarEditItem1, True)})
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DrawDragBorder = False
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Custom 3"
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "Filename: "
        Me.BarStaticItem1.Id = 8
        Me.BarStaticItem1.ItemAppearance.Normal.Font = New System.Drawing.Font("Comic Sans MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarStaticItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.BarStaticItem1.Name = "BarStaticItem1"
        '
        'lblfilename
        '
        Me.lblfilename.Caption = "No Filename"
        Me.lblfilename.Id = 10
        Me.lblfilename.ItemAppearance.Normal.BackColor = System.Drawing.Color.White
        Me.lblfilename.ItemAppearance.Normal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblfilename.ItemAppearance.Normal.Options.UseBackColor = True
        Me.lblfilename.ItemAppearance.Normal.Options.UseForeColor = True
        Me.lblfilename.Name = "lblfilename"
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = DevExpress.XtraBars.BarStaticItemSize.Spring
        Me.StatusLabel.Caption = "Idle. Select email list and start task"
        Me.StatusLabel.Id = 14
        Me.StatusLabel.Name = "StatusLabel"
        '
        'BarEditItem1
        '
        Me.BarEditItem1.Caption = "0/0"
        Me.BarEditItem1.Edit = Me.RepositoryItemProgressBar1
        Me.BarEditItem1.EditValue = "0"
        Me.BarEditItem1.EditWidth = 200
        Me.BarEditItem1.Id = 13
        Me.BarEditItem1.Name = "BarEditItem1"
        Me.BarEditItem1.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'RepositoryItemProgressBar1
        '
        Me.RepositoryItemProgressBar1.Name = "RepositoryItemProgressBar1"
        Me.RepositoryItemProgressBar1.ProgressViewStyle = DevExpress.XtraEditors.Controls.ProgressViewStyle.Solid
        Me.RepositoryItemProgressBar1.ShowTitle = True
        Me.RepositoryItemProgressBar1.Step = 1
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 41)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(4)
        Me.barDockControlTop.Size = New System.Drawing.Size(1211, 86)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 668)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1211, 47)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 127)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 541)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1211, 127)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 541)
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "Open Email List"
        Me.BarButtonItem1.Id = 0
        Me.BarButtonItem1.ImageOptions.Image = CType(resources.GetObject("BarButtonItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarButtonItem1.ImageOptions.LargeImage = CType(resources.GetObject("BarButtonItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarLinkContainerItem1
        '
        Me.BarLinkContainerItem1.Caption = "No Filename"
        Me.BarLinkContainerItem1.Id = 9
        Me.BarLinkContainerItem1.Name = "BarLinkContainerItem1"
        '
        'BarToggleSwitchItem1
        '
        Me.BarToggleSwitchItem1.Caption = "Judger"
        Me.BarToggleSwitchItem1.Id = 16
        Me.BarToggleSwitchItem1.ImageOptions.Image = CType(resources.GetObject("BarToggleSwitchItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarToggleSwitchItem1.ItemAppearance.Normal.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.BarToggleSwitchItem1.ItemAppearance.Normal.ForeColor = System.Drawing.Color.Red
        Me.BarToggleSwitchItem1.ItemAppearance.Normal.Options.UseFont = True
        Me.BarToggleSwitchItem1.ItemAppearance.Normal.Options.UseForeColor = True
        Me.BarToggleSwitchItem1.ItemInMenuAppearance.Normal.FontStyleDelta = System.Drawing.FontStyle.Italic
        Me.BarToggleSwitchItem1.ItemInMenuAppearance.Normal.ForeColor = System.Drawing.Color.Red
        Me.BarToggleSwitchItem1.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.BarToggleSwitchItem1.ItemInMenuAppearance.Normal.Options.UseForeColor = True
        Me.BarToggleSwitchItem1.Name = "BarToggleSwitchItem1"
        ToolTipTitleItem2.Text = "Zimbra Judger"
        ToolTipItem2.LeftIndent = 6
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.BarToggleSwitchItem1.SuperTip = SuperToolTip2
        '
        'ImageList2
        '
        Me.ImageList2.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList2.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 8000
        '
        'FluentDesignFormContainer1
        '
        Me.FluentDesignFormContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FluentDesignFormContainer1.Location = New System.Drawing.Point(0, 127)
        Me.FluentDesignFormContainer1.Margin = New System.Windows.Forms.Padding(4)
        Me.FluentDesignFormContainer1.Name = "FluentDesignFormContainer1"
        Me.FluentDesignFormContainer1.Size = New System.Drawing.Size(1211, 541)
        Me.FluentDesignFormContainer1.TabIndex = 6
        '
        'FluentDesignFormControl1
        '
        Me.FluentDesignFormControl1.FluentDesignForm = Me
        Me.FluentDesignFormControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.SkinPaletteDropDownButtonItem1, Me.SkinDropDownButtonItem1})
        Me.FluentDesignFormControl1.Location = New System.Drawing.Point(0, 0)
        Me.FluentDesignFormControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.FluentDesignFormControl1.Name = "FluentDesignFormControl1"
        Me.FluentDesignFormControl1.Size = New System.Drawing.Size(1211, 41)
        Me.FluentDesignFormControl1.TabIndex = 8
        Me.FluentDesignFormControl1.TabStop = False
        Me.FluentDesignFormControl1.TitleItemLinks.Add(Me.SkinPaletteDropDownButtonItem1)
        Me.FluentDesignFormControl1.TitleItemLinks.Add(Me.SkinDropDownButtonItem1)
        '
        'SkinPaletteDropDownButtonItem1
        '
        Me.SkinPaletteDropDownButtonItem1.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.SkinPaletteDropDownButtonItem1.Id = 0
        Me.SkinPaletteDropDownButtonItem1.Name = "SkinPaletteDropDownButtonItem1"
        '
        'SkinDropDownButtonItem1
        '
        Me.SkinDropDownButtonItem1.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.SkinDropDownButtonItem1.Id = 1
        Me.SkinDropDownButtonItem1.Name = "SkinDropDownButtonItem1"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1211, 715)
        Me.ControlContainer = Me.FluentDesignFormContainer1
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.FluentDesignFormContainer1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Controls.Add(Me.FluentDesignFormControl1)
        Me.FluentDesignFormControl = Me.FluentDesignFormControl1
        Me.FormBorderEffect = DevExpress.XtraEditors.FormBorderEffect.Shadow
        Me.IconOptions.Icon = CType(resources.GetObject("Form1.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Email Sorter Ultimate - 8.0.5"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(216, Byte), Integer))
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.ImageListBoxControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FluentDesignFormControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
