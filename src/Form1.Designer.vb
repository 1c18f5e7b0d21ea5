Partial Class Form1
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, Nothing, True, True)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim SlideFadeTransition1 As DevExpress.Utils.Animation.SlideFadeTransition = New DevExpress.Utils.Animation.SlideFadeTransition()
        Me.ribbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.BarButtonItem41 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem42 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem3 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem5 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem7 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem8 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem9 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem10 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem11 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem12 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem13 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarStaticItem1 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem()
        Me.ProgressBar1 = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar()
        Me.BarStaticItem2 = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonItem14 = New DevExpress.XtraBars.BarButtonItem()
        Me.SkinPaletteDropDownButtonItem1 = New DevExpress.XtraBars.SkinPaletteDropDownButtonItem()
        Me.StatusDesc = New DevExpress.XtraBars.BarStaticItem()
        Me.BarButtonItem15 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem16 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem17 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem18 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem19 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem20 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem21 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem22 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem23 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem24 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem25 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem26 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem27 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem28 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem29 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem30 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem31 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem32 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem33 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem34 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem35 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem36 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem37 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem38 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem39 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem40 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.BarButtonItem43 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem44 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem45 = New DevExpress.XtraBars.BarButtonItem()
        Me.ribbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.ribbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup4 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage2 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup8 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup9 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage3 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup10 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage4 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup5 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup6 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage5 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup7 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonStatusBar1 = New DevExpress.XtraBars.Ribbon.RibbonStatusBar()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.TreeList1 = New DevExpress.XtraTreeList.TreeList()
        Me.TreeListColumn1 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn2 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn3 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn4 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn5 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn6 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn9 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn10 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.MemoEdit1 = New DevExpress.XtraEditors.MemoEdit()
        Me.TreeList2 = New DevExpress.XtraTreeList.TreeList()
        Me.AccountName = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.Popserver = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.Port = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.Password = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.EnableSSL = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.EnableTLS = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.Count = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.Done = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.Type = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.Folders = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.AuthType = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn7 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.TreeListColumn8 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.WorkspaceManager1 = New DevExpress.Utils.WorkspaceManager(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.XtraSaveFileDialog1 = New DevExpress.XtraEditors.XtraSaveFileDialog(Me.components)
        Me.XtraOpenFileDialog1 = New DevExpress.XtraEditors.XtraOpenFileDialog(Me.components)
        Me.XtraFolderBrowserDialog1 = New DevExpress.XtraEditors.XtraFolderBrowserDialog(Me.components)
        CType(Me.ribbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProgressBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TreeList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TreeList2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplashScreenManager1
        '
        SplashScreenManager1.ClosingDelay = 500
        '
        'ribbonControl1
        '
        Me.ribbonControl1.AllowMinimizeRibbon = False
        Me.ribbonControl1.EmptyAreaImageOptions.ImagePadding = New System.Windows.Forms.Padding(480, 464, 480, 464)
        Me.ribbonControl1.ExpandCollapseItem.Id = 0
        Me.ribbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.ribbonControl1.ExpandCollapseItem, Me.BarButtonItem1, Me.BarButtonItem2, Me.BarButtonItem3, Me.BarButtonItem4, Me.BarButtonItem5, Me.BarButtonItem6, Me.BarButtonItem7, Me.BarButtonItem8, Me.BarButtonItem9, Me.BarButtonItem10, Me.BarButtonItem11, Me.BarButtonItem12, Me.BarButtonItem13, Me.BarStaticItem1, Me.BarEditItem1, Me.BarStaticItem2, Me.BarButtonItem14, Me.SkinPaletteDropDownButtonItem1, Me.StatusDesc, Me.BarButtonItem15, Me.BarButtonItem16, Me.BarButtonItem17, Me.BarButtonItem18, Me.BarButtonItem19, Me.BarButtonItem20, Me.BarButtonItem21, Me.BarButtonItem22, Me.BarButtonItem23, Me.BarButtonItem24, Me.BarButtonItem25, Me.BarButtonItem26, Me.BarButtonItem27, Me.BarButtonItem28, Me.BarButtonItem29, Me.BarButtonItem30, Me.BarButtonItem31, Me.BarButtonItem32, Me.BarButtonItem33, Me.BarButtonItem34, Me.BarButtonItem35, Me.BarButtonItem36, Me.BarButtonItem37, Me.BarButtonItem38, Me.BarButtonItem39, Me.BarButtonItem40, Me.BarSubItem1, Me.BarButtonItem41, Me.BarButtonItem42, Me.BarButtonItem43, Me.BarButtonItem44, Me.BarButtonItem45})
        Me.ribbonControl1.Location = New System.Drawing.Point(0, 0)
        Me.ribbonControl1.Margin = New System.Windows.Forms.Padding(64)
        Me.ribbonControl1.MaxItemId = 57
        Me.ribbonControl1.Name = "ribbonControl1"
        Me.ribbonControl1.OptionsMenuMinWidth = 5280
        Me.ribbonControl1.PageHeaderItemLinks.Add(Me.SkinPaletteDropDownButtonItem1)
        Me.ribbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.ribbonPage1, Me.RibbonPage2, Me.RibbonPage3, Me.RibbonPage4, Me.RibbonPage5})
        Me.ribbonControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.ProgressBar1})
        Me.ribbonControl1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonControlStyle.MacOffice
        Me.ribbonControl1.ShowQatLocationSelector = False
        Me.ribbonControl1.ShowToolbarCustomizeItem = False
        Me.ribbonControl1.Size = New System.Drawing.Size(1840, 185)
        Me.ribbonControl1.StatusBar = Me.RibbonStatusBar1
        Me.ribbonControl1.Toolbar.ShowCustomizeItem = False
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.ActAsDropDown = True
        Me.BarButtonItem1.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.BarButtonItem1.Caption = "Add Account"
        Me.BarButtonItem1.DropDownControl = Me.PopupMenu1
        Me.BarButtonItem1.Id = 1
        Me.BarButtonItem1.ImageOptions.SvgImage = My.Resources.Resources.addfile
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.ItemLinks.Add(Me.BarButtonItem41)
        Me.PopupMenu1.ItemLinks.Add(Me.BarButtonItem42)
        Me.PopupMenu1.Name = "PopupMenu1"
        Me.PopupMenu1.Ribbon = Me.ribbonControl1
        '
        'BarButtonItem41
        '
        Me.BarButtonItem41.Caption = "Plain Login Account"
        Me.BarButtonItem41.Id = 52
        Me.BarButtonItem41.Name = "BarButtonItem41"
        '
        'BarButtonItem42
        '
        Me.BarButtonItem42.Caption = "OAuth Login Account"
        Me.BarButtonItem42.Id = 53
        Me.BarButtonItem42.Name = "BarButtonItem42"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Account Store"
        Me.BarButtonItem2.Id = 2
        Me.BarButtonItem2.ImageOptions.SvgImage = My.Resources.Resources.bo_product
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Duplicates"
        Me.BarButtonItem3.Id = 3
        Me.BarButtonItem3.ImageOptions.SvgImage = My.Resources.Resources.duplicatevalues
        Me.BarButtonItem3.Name = "BarButtonItem3"
        Me.BarButtonItem3.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'BarButtonItem4
        '
        Me.BarButtonItem4.Caption = "Delete"
        Me.BarButtonItem4.Id = 4
        Me.BarButtonItem4.ImageOptions.SvgImage = My.Resources.Resources.del
        Me.BarButtonItem4.Name = "BarButtonItem4"
        Me.BarButtonItem4.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'BarButtonItem5
        '
        Me.BarButtonItem5.Caption = "Delete All"
        Me.BarButtonItem5.Id = 5
        Me.BarButtonItem5.ImageOptions.SvgImage = My.Resources.Resources.snapdeletelist
        Me.BarButtonItem5.Name = "BarButtonItem5"
        Me.BarButtonItem5.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "Cut"
        Me.BarButtonItem6.Id = 6
        Me.BarButtonItem6.ImageOptions.SvgImage = My.Resources.Resources.cut
        Me.BarButtonItem6.Name = "BarButtonItem6"
        Me.BarButtonItem6.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'BarButtonItem7
        '
        Me.BarButtonItem7.Caption = "Copy"
        Me.BarButtonItem7.Id = 7
        Me.BarButtonItem7.ImageOptions.SvgImage = My.Resources.Resources.copy
        Me.BarButtonItem7.Name = "BarButtonItem7"
        Me.BarButtonItem7.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'BarButtonItem8
        '
        Me.BarButtonItem8.ActAsDropDown = True
        Me.BarButtonItem8.ButtonStyle = DevExpress.XtraBars.BarButtonStyle.DropDown
        Me.BarButtonItem8.Caption = "Save List"
        Me.BarButtonItem8.Id = 8
        Me.BarButtonItem8.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem8.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem8.Name = "BarButtonItem8"
        '
        'BarButtonItem9
        '
        Me.BarButtonItem9.Caption = "Save Selected"
        Me.BarButtonItem9.Id = 9
        Me.BarButtonItem9.ImageOptions.SvgImage = My.Resources.Resources.saveas
        Me.BarButtonItem9.Name = "BarButtonItem9"
        '
        'BarButtonItem10
        '
        Me.BarButtonItem10.Caption = "Start Task"
        Me.BarButtonItem10.Id = 10
        Me.BarButtonItem10.ImageOptions.SvgImage = My.Resources.Resources.gettingstarted
        Me.BarButtonItem10.ItemAppearance.Normal.BackColor = DevExpress.LookAndFeel.DXSkinColors.FillColors.Danger
        Me.BarButtonItem10.ItemAppearance.Normal.Font = New System.Drawing.Font("Tahoma", 7.875!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BarButtonItem10.ItemAppearance.Normal.ForeColor = System.Drawing.Color.White
        Me.BarButtonItem10.ItemAppearance.Normal.Options.UseBackColor = True
        Me.BarButtonItem10.ItemAppearance.Normal.Options.UseFont = True
        Me.BarButtonItem10.ItemAppearance.Normal.Options.UseForeColor = True
        Me.BarButtonItem10.Name = "BarButtonItem10"
        '
        'BarButtonItem11
        '
        Me.BarButtonItem11.Caption = "Manage Task"
        Me.BarButtonItem11.Id = 11
        Me.BarButtonItem11.ImageOptions.SvgImage = My.Resources.Resources.tasks
        Me.BarButtonItem11.Name = "BarButtonItem11"
        '
        'BarButtonItem12
        '
        Me.BarButtonItem12.Caption = "Register"
        Me.BarButtonItem12.Id = 12
        Me.BarButtonItem12.ImageOptions.SvgImage = My.Resources.Resources.editrangepermission
        Me.BarButtonItem12.Name = "BarButtonItem12"
        '
        'BarButtonItem13
        '
        Me.BarButtonItem13.Caption = "Buy Now!"
        Me.BarButtonItem13.Id = 13
        Me.BarButtonItem13.ImageOptions.SvgImage = My.Resources.Resources.buynow
        Me.BarButtonItem13.Name = "BarButtonItem13"
        '
        'BarStaticItem1
        '
        Me.BarStaticItem1.Caption = "Status:"
        Me.BarStaticItem1.Id = 15
        Me.BarStaticItem1.Name = "BarStaticItem1"
        Me.BarStaticItem1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'BarEditItem1
        '
        Me.BarEditItem1.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.BarEditItem1.Edit = Me.ProgressBar1
        Me.BarEditItem1.EditWidth = 300
        Me.BarEditItem1.Id = 16
        Me.BarEditItem1.Name = "BarEditItem1"
        Me.BarEditItem1.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.Large
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.ShowTitle = True
        '
        'BarStaticItem2
        '
        Me.BarStaticItem2.Id = 17
        Me.BarStaticItem2.Name = "BarStaticItem2"
        '
        'BarButtonItem14
        '
        Me.BarButtonItem14.Caption = "Import Accounts"
        Me.BarButtonItem14.Id = 20
        Me.BarButtonItem14.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem14.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem14.Name = "BarButtonItem14"
        '
        'SkinPaletteDropDownButtonItem1
        '
        Me.SkinPaletteDropDownButtonItem1.Id = 21
        Me.SkinPaletteDropDownButtonItem1.Name = "SkinPaletteDropDownButtonItem1"
        '
        'StatusDesc
        '
        Me.StatusDesc.AutoSize = DevExpress.XtraBars.BarStaticItemSize.None
        Me.StatusDesc.Caption = "Description"
        Me.StatusDesc.Id = 24
        Me.StatusDesc.Name = "StatusDesc"
        Me.StatusDesc.Width = 600
        '
        'BarButtonItem15
        '
        Me.BarButtonItem15.Caption = "Get Help"
        Me.BarButtonItem15.Id = 25
        Me.BarButtonItem15.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem15.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem15.Name = "BarButtonItem15"
        '
        'BarButtonItem16
        '
        Me.BarButtonItem16.Caption = "Video Tutorial"
        Me.BarButtonItem16.Id = 26
        Me.BarButtonItem16.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem16.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem16.Name = "BarButtonItem16"
        '
        'BarButtonItem17
        '
        Me.BarButtonItem17.Caption = "Home URL"
        Me.BarButtonItem17.Id = 27
        Me.BarButtonItem17.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem17.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem17.Name = "BarButtonItem17"
        '
        'BarButtonItem18
        '
        Me.BarButtonItem18.Caption = "About Me"
        Me.BarButtonItem18.Id = 28
        Me.BarButtonItem18.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem18.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem18.Name = "BarButtonItem18"
        '
        'BarButtonItem19
        '
        Me.BarButtonItem19.Caption = "Cancel Task"
        Me.BarButtonItem19.Id = 29
        Me.BarButtonItem19.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem19.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem19.Name = "BarButtonItem19"
        '
        'BarButtonItem20
        '
        Me.BarButtonItem20.Caption = "Clear Log"
        Me.BarButtonItem20.Id = 30
        Me.BarButtonItem20.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem20.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem20.Name = "BarButtonItem20"
        Me.BarButtonItem20.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'BarButtonItem21
        '
        Me.BarButtonItem21.Caption = "BarButtonItem21"
        Me.BarButtonItem21.Id = 31
        Me.BarButtonItem21.Name = "BarButtonItem21"
        '
        'BarButtonItem22
        '
        Me.BarButtonItem22.Caption = "Save As Text (*.txt)"
        Me.BarButtonItem22.Id = 32
        Me.BarButtonItem22.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem22.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem22.Name = "BarButtonItem22"
        '
        'BarButtonItem23
        '
        Me.BarButtonItem23.Caption = "Save As Excel (*.xlsx)"
        Me.BarButtonItem23.Id = 33
        Me.BarButtonItem23.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem23.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem23.Name = "BarButtonItem23"
        '
        'BarButtonItem24
        '
        Me.BarButtonItem24.Caption = "Save As CSV (*.csv)"
        Me.BarButtonItem24.Id = 34
        Me.BarButtonItem24.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem24.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem24.Name = "BarButtonItem24"
        '
        'BarButtonItem25
        '
        Me.BarButtonItem25.Caption = "Extract From Text"
        Me.BarButtonItem25.Id = 35
        Me.BarButtonItem25.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem25.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem25.Name = "BarButtonItem25"
        '
        'BarButtonItem26
        '
        Me.BarButtonItem26.Caption = "Extract From Folder"
        Me.BarButtonItem26.Id = 36
        Me.BarButtonItem26.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem26.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem26.Name = "BarButtonItem26"
        '
        'BarButtonItem27
        '
        Me.BarButtonItem27.Caption = "Duplicates"
        Me.BarButtonItem27.Id = 37
        Me.BarButtonItem27.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem27.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem27.Name = "BarButtonItem27"
        Me.BarButtonItem27.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'BarButtonItem28
        '
        Me.BarButtonItem28.Caption = "Delete"
        Me.BarButtonItem28.Id = 38
        Me.BarButtonItem28.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem28.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem28.Name = "BarButtonItem28"
        Me.BarButtonItem28.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'BarButtonItem29
        '
        Me.BarButtonItem29.Caption = "Delete All"
        Me.BarButtonItem29.Id = 39
        Me.BarButtonItem29.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem29.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem29.Name = "BarButtonItem29"
        Me.BarButtonItem29.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'BarButtonItem30
        '
        Me.BarButtonItem30.Caption = "Cut"
        Me.BarButtonItem30.Id = 40
        Me.BarButtonItem30.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem30.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem30.Name = "BarButtonItem30"
        Me.BarButtonItem30.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'BarButtonItem31
        '
        Me.BarButtonItem31.Caption = "Copy"
        Me.BarButtonItem31.Id = 41
        Me.BarButtonItem31.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem31.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem31.Name = "BarButtonItem31"
        Me.BarButtonItem31.RibbonStyle = DevExpress.XtraBars.Ribbon.RibbonItemStyles.SmallWithText
        '
        'BarButtonItem32
        '
        Me.BarButtonItem32.Caption = "BarButtonItem32"
        Me.BarButtonItem32.Id = 42
        Me.BarButtonItem32.Name = "BarButtonItem32"
        '
        'BarButtonItem33
        '
        Me.BarButtonItem33.Caption = "Export Text"
        Me.BarButtonItem33.Id = 43
        Me.BarButtonItem33.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem33.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem33.Name = "BarButtonItem33"
        '
        'BarButtonItem34
        '
        Me.BarButtonItem34.Caption = "Export CSV"
        Me.BarButtonItem34.Id = 44
        Me.BarButtonItem34.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem34.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem34.Name = "BarButtonItem34"
        '
        'BarButtonItem35
        '
        Me.BarButtonItem35.Caption = "Export XLSX"
        Me.BarButtonItem35.Id = 45
        Me.BarButtonItem35.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem35.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem35.Name = "BarButtonItem35"
        '
        'BarButtonItem36
        '
        Me.BarButtonItem36.Caption = "Export XLS"
        Me.BarButtonItem36.Id = 46
        Me.BarButtonItem36.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem36.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem36.Name = "BarButtonItem36"
        '
        'BarButtonItem37
        '
        Me.BarButtonItem37.Caption = "Extract From CSV"
        Me.BarButtonItem37.Id = 47
        Me.BarButtonItem37.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem37.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem37.Name = "BarButtonItem37"
        '
        'BarButtonItem38
        '
        Me.BarButtonItem38.Caption = "Extract From Excel"
        Me.BarButtonItem38.Id = 48
        Me.BarButtonItem38.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem38.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem38.Name = "BarButtonItem38"
        '
        'BarButtonItem39
        '
        Me.BarButtonItem39.Caption = "Extract From PDF"
        Me.BarButtonItem39.Id = 49
        Me.BarButtonItem39.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem39.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem39.Name = "BarButtonItem39"
        '
        'BarButtonItem40
        '
        Me.BarButtonItem40.Caption = "Extract from Word"
        Me.BarButtonItem40.Id = 50
        Me.BarButtonItem40.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem40.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem40.Name = "BarButtonItem40"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "BarSubItem1"
        Me.BarSubItem1.Id = 51
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'BarButtonItem43
        '
        Me.BarButtonItem43.Caption = "Edit Selected Account"
        Me.BarButtonItem43.Id = 54
        Me.BarButtonItem43.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem43.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem43.Name = "BarButtonItem43"
        '
        'BarButtonItem44
        '
        Me.BarButtonItem44.Caption = "Account Store OAuth"
        Me.BarButtonItem44.Id = 55
        Me.BarButtonItem44.ImageOptions.SvgImage = My.Resources.Resources.bo_product
        Me.BarButtonItem44.Name = "BarButtonItem44"
        '
        'BarButtonItem45
        '
        Me.BarButtonItem45.Caption = "Suggest A Feature"
        Me.BarButtonItem45.Id = 56
        Me.BarButtonItem45.ImageOptions.SvgImage = CType(resources.GetObject("BarButtonItem45.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BarButtonItem45.Name = "BarButtonItem45"
        '
        'ribbonPage1
        '
        Me.ribbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.ribbonPageGroup1, Me.RibbonPageGroup2, Me.RibbonPageGroup3, Me.RibbonPageGroup4})
        Me.ribbonPage1.ImageOptions.SvgImage = CType(resources.GetObject("ribbonPage1.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.ribbonPage1.Name = "ribbonPage1"
        Me.ribbonPage1.Text = "Extract From Account"
        '
        'ribbonPageGroup1
        '
        Me.ribbonPageGroup1.ItemLinks.Add(Me.BarButtonItem1)
        Me.ribbonPageGroup1.ItemLinks.Add(Me.BarButtonItem43)
        Me.ribbonPageGroup1.ItemLinks.Add(Me.BarButtonItem2)
        Me.ribbonPageGroup1.ItemLinks.Add(Me.BarButtonItem14)
        Me.ribbonPageGroup1.ItemLinks.Add(Me.BarButtonItem44)
        Me.ribbonPageGroup1.Name = "ribbonPageGroup1"
        Me.ribbonPageGroup1.Text = "Accounts"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarButtonItem3)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarButtonItem4)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarButtonItem5)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarButtonItem6)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarButtonItem7)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.BarButtonItem20)
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.Text = "List Operation"
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BarButtonItem10)
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BarButtonItem11)
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        Me.RibbonPageGroup3.Text = "Task Operation"
        '
        'RibbonPageGroup4
        '
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BarButtonItem12)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BarButtonItem13)
        Me.RibbonPageGroup4.ItemLinks.Add(Me.BarButtonItem45)
        Me.RibbonPageGroup4.Name = "RibbonPageGroup4"
        Me.RibbonPageGroup4.Text = "Register"
        '
        'RibbonPage2
        '
        Me.RibbonPage2.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup8, Me.RibbonPageGroup9})
        Me.RibbonPage2.ImageOptions.SvgImage = CType(resources.GetObject("RibbonPage2.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.RibbonPage2.Name = "RibbonPage2"
        Me.RibbonPage2.Text = "Extract From File"
        '
        'RibbonPageGroup8
        '
        Me.RibbonPageGroup8.ItemLinks.Add(Me.BarButtonItem25)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.BarButtonItem37)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.BarButtonItem38)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.BarButtonItem39)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.BarButtonItem40)
        Me.RibbonPageGroup8.ItemLinks.Add(Me.BarButtonItem26)
        Me.RibbonPageGroup8.Name = "RibbonPageGroup8"
        Me.RibbonPageGroup8.Text = "Extract Operations"
        '
        'RibbonPageGroup9
        '
        Me.RibbonPageGroup9.ItemLinks.Add(Me.BarButtonItem27)
        Me.RibbonPageGroup9.ItemLinks.Add(Me.BarButtonItem28)
        Me.RibbonPageGroup9.ItemLinks.Add(Me.BarButtonItem29)
        Me.RibbonPageGroup9.ItemLinks.Add(Me.BarButtonItem30)
        Me.RibbonPageGroup9.ItemLinks.Add(Me.BarButtonItem31)
        Me.RibbonPageGroup9.Name = "RibbonPageGroup9"
        Me.RibbonPageGroup9.Text = "List Operation"
        '
        'RibbonPage3
        '
        Me.RibbonPage3.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup10})
        Me.RibbonPage3.ImageOptions.SvgImage = CType(resources.GetObject("RibbonPage3.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.RibbonPage3.Name = "RibbonPage3"
        Me.RibbonPage3.Text = "Export Result"
        '
        'RibbonPageGroup10
        '
        Me.RibbonPageGroup10.ItemLinks.Add(Me.BarButtonItem33)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.BarButtonItem34)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.BarButtonItem36)
        Me.RibbonPageGroup10.ItemLinks.Add(Me.BarButtonItem35)
        Me.RibbonPageGroup10.Name = "RibbonPageGroup10"
        Me.RibbonPageGroup10.Text = "Export Options"
        '
        'RibbonPage4
        '
        Me.RibbonPage4.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup5, Me.RibbonPageGroup6})
        Me.RibbonPage4.ImageOptions.SvgImage = My.Resources.Resources.logical
        Me.RibbonPage4.Name = "RibbonPage4"
        Me.RibbonPage4.Text = "Help"
        '
        'RibbonPageGroup5
        '
        Me.RibbonPageGroup5.ItemLinks.Add(Me.BarButtonItem15)
        Me.RibbonPageGroup5.ItemLinks.Add(Me.BarButtonItem16)
        Me.RibbonPageGroup5.Name = "RibbonPageGroup5"
        Me.RibbonPageGroup5.Text = "Help And Support"
        '
        'RibbonPageGroup6
        '
        Me.RibbonPageGroup6.ItemLinks.Add(Me.BarButtonItem17)
        Me.RibbonPageGroup6.ItemLinks.Add(Me.BarButtonItem18)
        Me.RibbonPageGroup6.Name = "RibbonPageGroup6"
        Me.RibbonPageGroup6.Text = "Web URL"
        '
        'RibbonPage5
        '
        Me.RibbonPage5.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup7})
        Me.RibbonPage5.ImageOptions.SvgImage = CType(resources.GetObject("RibbonPage5.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.RibbonPage5.Name = "RibbonPage5"
        Me.RibbonPage5.Text = "Cancel Task"
        Me.RibbonPage5.Visible = False
        '
        'RibbonPageGroup7
        '
        Me.RibbonPageGroup7.ItemLinks.Add(Me.BarButtonItem19)
        Me.RibbonPageGroup7.Name = "RibbonPageGroup7"
        Me.RibbonPageGroup7.Text = "Cancel"
        '
        'RibbonStatusBar1
        '
        Me.RibbonStatusBar1.ItemLinks.Add(Me.BarStaticItem1)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.BarEditItem1)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.BarStaticItem2)
        Me.RibbonStatusBar1.ItemLinks.Add(Me.StatusDesc)
        Me.RibbonStatusBar1.Location = New System.Drawing.Point(0, 1062)
        Me.RibbonStatusBar1.Margin = New System.Windows.Forms.Padding(32, 24, 32, 24)
        Me.RibbonStatusBar1.Name = "RibbonStatusBar1"
        Me.RibbonStatusBar1.Ribbon = Me.ribbonControl1
        Me.RibbonStatusBar1.Size = New System.Drawing.Size(1840, 37)
        '
        'BarManager1
        '
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(4)
        Me.barDockControlTop.Size = New System.Drawing.Size(1840, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 1099)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(4)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1840, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(4)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 1099)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1840, 0)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(4)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 1099)
        '
        'TreeList1
        '
        Me.TreeList1.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.TreeListColumn1, Me.TreeListColumn2, Me.TreeListColumn3, Me.TreeListColumn4, Me.TreeListColumn5, Me.TreeListColumn6, Me.TreeListColumn9, Me.TreeListColumn10})
        Me.TreeList1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeList1.FixedLineWidth = 12
        Me.TreeList1.HorzScrollStep = 32
        Me.TreeList1.Location = New System.Drawing.Point(0, 0)
        Me.TreeList1.Margin = New System.Windows.Forms.Padding(32, 24, 32, 24)
        Me.TreeList1.MenuManager = Me.ribbonControl1
        Me.TreeList1.MinWidth = 200
        Me.TreeList1.Name = "TreeList1"
        Me.TreeList1.OptionsBehavior.Editable = False
        Me.TreeList1.OptionsClipboard.AllowCopy = DevExpress.Utils.DefaultBoolean.[False]
        Me.TreeList1.OptionsClipboard.AllowCsvFormat = DevExpress.Utils.DefaultBoolean.[True]
        Me.TreeList1.OptionsClipboard.AllowExcelFormat = DevExpress.Utils.DefaultBoolean.[True]
        Me.TreeList1.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
        Me.TreeList1.OptionsClipboard.CopyCollapsedData = DevExpress.Utils.DefaultBoolean.[False]
        Me.TreeList1.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.[False]
        Me.TreeList1.OptionsClipboard.CopyNodeHierarchy = DevExpress.Utils.DefaultBoolean.[False]
        Me.TreeList1.OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.None
        Me.TreeList1.OptionsFind.AlwaysVisible = True
        Me.TreeList1.OptionsSelection.MultiSelect = True
        Me.TreeList1.OptionsSelection.UseIndicatorForSelection = True
        Me.TreeList1.OptionsView.ShowSummaryFooter = True
        Me.TreeList1.Size = New System.Drawing.Size(1838, 841)
        Me.TreeList1.TabIndex = 5
        Me.TreeList1.TreeLevelWidth = 100
        '
        'TreeListColumn1
        '
        Me.TreeListColumn1.Caption = "Email ID"
        Me.TreeListColumn1.FieldName = "EmailID"
        Me.TreeListColumn1.MinWidth = 200
        Me.TreeListColumn1.Name = "TreeListColumn1"
        Me.TreeListColumn1.SummaryFooter = DevExpress.XtraTreeList.SummaryItemType.Count
        Me.TreeListColumn1.Visible = True
        Me.TreeListColumn1.VisibleIndex = 0
        Me.TreeListColumn1.Width = 768
        '
        'TreeListColumn2
        '
        Me.TreeListColumn2.Caption = "Name"
        Me.TreeListColumn2.FieldName = "Name"
        Me.TreeListColumn2.MinWidth = 200
        Me.TreeListColumn2.Name = "TreeListColumn2"
        Me.TreeListColumn2.Visible = True
        Me.TreeListColumn2.VisibleIndex = 1
        Me.TreeListColumn2.Width = 768
        '
        'TreeListColumn3
        '
        Me.TreeListColumn3.Caption = "Subject"
        Me.TreeListColumn3.FieldName = "Subject"
        Me.TreeListColumn3.MinWidth = 200
        Me.TreeListColumn3.Name = "TreeListColumn3"
        Me.TreeListColumn3.Visible = True
        Me.TreeListColumn3.VisibleIndex = 2
        Me.TreeListColumn3.Width = 768
        '
        'TreeListColumn4
        '
        Me.TreeListColumn4.Caption = "Account Name"
        Me.TreeListColumn4.FieldName = "Account Name"
        Me.TreeListColumn4.MinWidth = 200
        Me.TreeListColumn4.Name = "TreeListColumn4"
        Me.TreeListColumn4.Visible = True
        Me.TreeListColumn4.VisibleIndex = 3
        Me.TreeListColumn4.Width = 768
        '
        'TreeListColumn5
        '
        Me.TreeListColumn5.Caption = "Location"
        Me.TreeListColumn5.FieldName = "Location"
        Me.TreeListColumn5.MinWidth = 200
        Me.TreeListColumn5.Name = "TreeListColumn5"
        Me.TreeListColumn5.Visible = True
        Me.TreeListColumn5.VisibleIndex = 4
        Me.TreeListColumn5.Width = 768
        '
        'TreeListColumn6
        '
        Me.TreeListColumn6.Caption = "Received Time"
        Me.TreeListColumn6.FieldName = "Received Time"
        Me.TreeListColumn6.Format.FormatString = "g"
        Me.TreeListColumn6.Format.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.TreeListColumn6.MinWidth = 192
        Me.TreeListColumn6.Name = "TreeListColumn6"
        Me.TreeListColumn6.UnboundDataType = GetType(Date)
        Me.TreeListColumn6.Visible = True
        Me.TreeListColumn6.VisibleIndex = 5
        Me.TreeListColumn6.Width = 600
        '
        'TreeListColumn9
        '
        Me.TreeListColumn9.Caption = "Subject Match"
        Me.TreeListColumn9.FieldName = "SubjectMatch"
        Me.TreeListColumn9.MinWidth = 240
        Me.TreeListColumn9.Name = "TreeListColumn9"
        Me.TreeListColumn9.UnboundDataType = GetType(Boolean)
        Me.TreeListColumn9.Visible = True
        Me.TreeListColumn9.VisibleIndex = 6
        Me.TreeListColumn9.Width = 896
        '
        'TreeListColumn10
        '
        Me.TreeListColumn10.Caption = "Body Match"
        Me.TreeListColumn10.FieldName = "BodyMatch"
        Me.TreeListColumn10.MinWidth = 240
        Me.TreeListColumn10.Name = "TreeListColumn10"
        Me.TreeListColumn10.UnboundDataType = GetType(Boolean)
        Me.TreeListColumn10.Visible = True
        Me.TreeListColumn10.VisibleIndex = 7
        Me.TreeListColumn10.Width = 896
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.AppearancePage.Header.BackColor = System.Drawing.Color.Bisque
        Me.XtraTabControl1.AppearancePage.Header.Options.UseBackColor = True
        Me.XtraTabControl1.AppearancePage.HeaderActive.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.XtraTabControl1.AppearancePage.HeaderActive.Options.UseBackColor = True
        Me.XtraTabControl1.AppearancePage.HeaderHotTracked.BackColor = System.Drawing.Color.Lime
        Me.XtraTabControl1.AppearancePage.HeaderHotTracked.Options.UseBackColor = True
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.HeaderOrientation = DevExpress.XtraTab.TabOrientation.Horizontal
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 185)
        Me.XtraTabControl1.Margin = New System.Windows.Forms.Padding(32, 24, 32, 24)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.ShowTabHeader = DevExpress.Utils.DefaultBoolean.[True]
        Me.XtraTabControl1.Size = New System.Drawing.Size(1840, 877)
        Me.XtraTabControl1.TabIndex = 8
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.TreeList1)
        Me.XtraTabPage1.ImageOptions.SvgImage = CType(resources.GetObject("XtraTabPage1.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.XtraTabPage1.ImageOptions.SvgImageSize = New System.Drawing.Size(24, 24)
        Me.XtraTabPage1.Margin = New System.Windows.Forms.Padding(44, 32, 44, 32)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(1838, 841)
        Me.XtraTabPage1.Text = "Extracted Emails(s)"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.MemoEdit1)
        Me.XtraTabPage2.Controls.Add(Me.TreeList2)
        Me.XtraTabPage2.ImageOptions.SvgImage = CType(resources.GetObject("XtraTabPage2.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.XtraTabPage2.ImageOptions.SvgImageSize = New System.Drawing.Size(24, 24)
        Me.XtraTabPage2.Margin = New System.Windows.Forms.Padding(32, 12, 32, 12)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(1838, 841)
        Me.XtraTabPage2.Text = "Account List(s)"
        '
        'MemoEdit1
        '
        Me.MemoEdit1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MemoEdit1.Location = New System.Drawing.Point(0, 338)
        Me.MemoEdit1.Margin = New System.Windows.Forms.Padding(24)
        Me.MemoEdit1.MenuManager = Me.ribbonControl1
        Me.MemoEdit1.Name = "MemoEdit1"
        Me.MemoEdit1.Size = New System.Drawing.Size(1838, 503)
        Me.MemoEdit1.TabIndex = 9
        '
        'TreeList2
        '
        Me.TreeList2.Appearance.Caption.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeList2.Appearance.Caption.Options.UseFont = True
        Me.TreeList2.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.AccountName, Me.Popserver, Me.Port, Me.Password, Me.EnableSSL, Me.EnableTLS, Me.Count, Me.Done, Me.Type, Me.Folders, Me.AuthType, Me.TreeListColumn7, Me.TreeListColumn8})
        Me.TreeList2.CustomizationFormBounds = New System.Drawing.Rectangle(1306, 97, 389, 482)
        Me.TreeList2.Dock = System.Windows.Forms.DockStyle.Top
        Me.TreeList2.FixedLineWidth = 8
        Me.TreeList2.HorzScrollStep = 24
        Me.TreeList2.HorzScrollVisibility = DevExpress.XtraTreeList.ScrollVisibility.Always
        Me.TreeList2.Location = New System.Drawing.Point(0, 0)
        Me.TreeList2.Margin = New System.Windows.Forms.Padding(24, 8, 24, 8)
        Me.TreeList2.MinWidth = 192
        Me.TreeList2.Name = "TreeList2"
        Me.TreeList2.OptionsBehavior.Editable = False
        Me.TreeList2.OptionsClipboard.AllowCopy = DevExpress.Utils.DefaultBoolean.[True]
        Me.TreeList2.OptionsClipboard.AllowCsvFormat = DevExpress.Utils.DefaultBoolean.[True]
        Me.TreeList2.OptionsClipboard.AllowExcelFormat = DevExpress.Utils.DefaultBoolean.[True]
        Me.TreeList2.OptionsClipboard.ClipboardMode = DevExpress.Export.ClipboardMode.PlainText
        Me.TreeList2.OptionsClipboard.CopyCollapsedData = DevExpress.Utils.DefaultBoolean.[True]
        Me.TreeList2.OptionsClipboard.CopyColumnHeaders = DevExpress.Utils.DefaultBoolean.[True]
        Me.TreeList2.OptionsClipboard.CopyNodeHierarchy = DevExpress.Utils.DefaultBoolean.[False]
        Me.TreeList2.OptionsClipboard.PasteMode = DevExpress.Export.PasteMode.None
        Me.TreeList2.OptionsCustomization.AllowBandMoving = False
        Me.TreeList2.OptionsCustomization.AllowBandResizing = False
        Me.TreeList2.OptionsCustomization.AllowColumnMoving = False
        Me.TreeList2.OptionsCustomization.AllowFilter = False
        Me.TreeList2.OptionsCustomization.AllowQuickHideColumns = False
        Me.TreeList2.OptionsCustomization.AllowSort = False
        Me.TreeList2.OptionsFilter.AllowFilterEditor = False
        Me.TreeList2.OptionsMenu.EnableColumnMenu = False
        Me.TreeList2.OptionsMenu.EnableFooterMenu = False
        Me.TreeList2.OptionsMenu.EnableNodeMenu = False
        Me.TreeList2.OptionsMenu.ShowAutoFilterRowItem = False
        Me.TreeList2.OptionsMenu.ShowExpandCollapseItems = False
        Me.TreeList2.OptionsSelection.MultiSelect = True
        Me.TreeList2.OptionsView.AutoWidth = False
        Me.TreeList2.Size = New System.Drawing.Size(1838, 338)
        Me.TreeList2.TabIndex = 8
        Me.TreeList2.TreeLevelWidth = 100
        '
        'AccountName
        '
        Me.AccountName.Caption = "Account Name"
        Me.AccountName.FieldName = "EmailID"
        Me.AccountName.Name = "AccountName"
        Me.AccountName.OptionsColumn.AllowSort = True
        Me.AccountName.Visible = True
        Me.AccountName.VisibleIndex = 0
        Me.AccountName.Width = 197
        '
        'Popserver
        '
        Me.Popserver.Caption = "POP/IMAP Server"
        Me.Popserver.FieldName = "Popserver"
        Me.Popserver.Name = "Popserver"
        Me.Popserver.OptionsColumn.AllowSort = True
        Me.Popserver.Visible = True
        Me.Popserver.VisibleIndex = 1
        Me.Popserver.Width = 197
        '
        'Port
        '
        Me.Port.Caption = "Port"
        Me.Port.FieldName = "Port"
        Me.Port.Name = "Port"
        Me.Port.OptionsColumn.AllowSort = True
        Me.Port.Visible = True
        Me.Port.VisibleIndex = 2
        Me.Port.Width = 192
        '
        'Password
        '
        Me.Password.Caption = "Password"
        Me.Password.FieldName = "Password"
        Me.Password.Name = "Password"
        Me.Password.OptionsColumn.AllowSort = True
        Me.Password.Visible = True
        Me.Password.VisibleIndex = 3
        Me.Password.Width = 192
        '
        'EnableSSL
        '
        Me.EnableSSL.Caption = "SSL"
        Me.EnableSSL.FieldName = "EnableSSL"
        Me.EnableSSL.Name = "EnableSSL"
        Me.EnableSSL.OptionsColumn.AllowSort = True
        Me.EnableSSL.Visible = True
        Me.EnableSSL.VisibleIndex = 4
        Me.EnableSSL.Width = 192
        '
        'EnableTLS
        '
        Me.EnableTLS.Caption = "TLS"
        Me.EnableTLS.FieldName = "EnableTLS"
        Me.EnableTLS.Name = "EnableTLS"
        Me.EnableTLS.OptionsColumn.AllowSort = True
        Me.EnableTLS.Visible = True
        Me.EnableTLS.VisibleIndex = 5
        Me.EnableTLS.Width = 192
        '
        'Count
        '
        Me.Count.Caption = "Count"
        Me.Count.FieldName = "Count"
        Me.Count.Name = "Count"
        Me.Count.OptionsColumn.AllowSort = True
        Me.Count.Visible = True
        Me.Count.VisibleIndex = 6
        Me.Count.Width = 192
        '
        'Done
        '
        Me.Done.Caption = "Done(%)"
        Me.Done.FieldName = "Done"
        Me.Done.Name = "Done"
        Me.Done.OptionsColumn.AllowSort = True
        Me.Done.Visible = True
        Me.Done.VisibleIndex = 7
        Me.Done.Width = 192
        '
        'Type
        '
        Me.Type.Caption = "Type"
        Me.Type.FieldName = "Type"
        Me.Type.Name = "Type"
        Me.Type.OptionsColumn.AllowSort = True
        Me.Type.Visible = True
        Me.Type.VisibleIndex = 8
        Me.Type.Width = 192
        '
        'Folders
        '
        Me.Folders.Caption = "Folders"
        Me.Folders.FieldName = "Custom3"
        Me.Folders.Name = "Folders"
        Me.Folders.Visible = True
        Me.Folders.VisibleIndex = 9
        Me.Folders.Width = 192
        '
        'AuthType
        '
        Me.AuthType.Caption = "Auth Type"
        Me.AuthType.FieldName = "Custom2"
        Me.AuthType.Name = "AuthType"
        Me.AuthType.Visible = True
        Me.AuthType.VisibleIndex = 10
        Me.AuthType.Width = 192
        '
        'TreeListColumn7
        '
        Me.TreeListColumn7.Caption = "Subject Contains"
        Me.TreeListColumn7.FieldName = "SubjectFilter"
        Me.TreeListColumn7.Name = "TreeListColumn7"
        Me.TreeListColumn7.Visible = True
        Me.TreeListColumn7.VisibleIndex = 11
        Me.TreeListColumn7.Width = 240
        '
        'TreeListColumn8
        '
        Me.TreeListColumn8.Caption = "Body Contains"
        Me.TreeListColumn8.FieldName = "BodyFilter"
        Me.TreeListColumn8.Name = "TreeListColumn8"
        Me.TreeListColumn8.Visible = True
        Me.TreeListColumn8.VisibleIndex = 12
        Me.TreeListColumn8.Width = 240
        '
        'WorkspaceManager1
        '
        Me.WorkspaceManager1.TargetControl = Me
        Me.WorkspaceManager1.TransitionType = SlideFadeTransition1
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'BackgroundWorker2
        '
        Me.BackgroundWorker2.WorkerReportsProgress = True
        Me.BackgroundWorker2.WorkerSupportsCancellation = True
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 5000
        '
        'XtraSaveFileDialog1
        '
        Me.XtraSaveFileDialog1.FileName = "XtraSaveFileDialog1"
        '
        'XtraOpenFileDialog1
        '
        Me.XtraOpenFileDialog1.FileName = "XtraOpenFileDialog1"
        Me.XtraOpenFileDialog1.Filter = "All Supported Format (*.txt, *.eml)|*.txt; *.eml|All Files (*.*)|*.*"
        '
        'Form1
        '
        Me.AllowFormGlass = DevExpress.Utils.DefaultBoolean.[True]
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1840, 1099)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.RibbonStatusBar1)
        Me.Controls.Add(Me.ribbonControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.IconOptions.Icon = CType(resources.GetObject("Form1.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(12)
        Me.Name = "Form1"
        Me.Ribbon = Me.ribbonControl1
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.StatusBar = Me.RibbonStatusBar1
        Me.Text = "Extract Any Mail Ultimate 1.3.2"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.ribbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TreeList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.MemoEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TreeList2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
