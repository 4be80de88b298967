Imports DevExpress.XtraEditors.Repository

Partial Class FrmCarFis
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCarFis))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem1 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem2 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem2 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip3 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip4 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem4 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip5 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem5 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim SuperToolTip6 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem6 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem3 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem3 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem7 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipSeparatorItem4 As DevExpress.Utils.ToolTipSeparatorItem = New DevExpress.Utils.ToolTipSeparatorItem()
        Dim ToolTipItem4 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim SuperToolTip8 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipItem5 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim EditorButtonImageOptions6 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject21 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject22 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject23 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject24 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions7 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject25 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject26 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject27 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject28 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions8 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject29 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject30 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject31 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject32 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions9 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject33 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject34 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject35 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject36 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions10 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject37 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject38 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject39 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject40 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions11 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject41 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject42 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject43 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject44 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions12 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject45 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject46 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject47 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject48 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions13 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject49 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject50 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject51 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject52 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions14 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject53 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject54 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject55 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject56 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions15 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject57 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject58 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject59 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject60 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions16 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject61 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject62 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject63 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject64 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions17 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject65 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject66 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject67 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject68 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions18 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject69 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject70 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject71 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject72 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions19 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject73 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject74 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject75 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject76 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions20 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject77 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject78 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject79 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject80 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions21 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject81 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject82 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject83 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject84 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions22 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject85 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject86 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject87 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject88 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions23 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject89 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject90 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject91 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject92 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions24 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject93 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject94 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject95 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject96 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions25 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject97 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject98 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject99 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject100 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions26 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject101 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject102 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject103 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject104 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions27 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject105 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject106 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject107 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject108 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions28 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject109 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject110 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject111 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject112 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions29 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject113 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject114 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject115 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject116 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions30 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject117 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject118 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject119 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject120 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions31 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject121 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject122 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject123 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject124 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.carisec = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.seckarsicar = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.secislemtip = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.secdovkod = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.secdovtur = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.secozkod = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.secodendi = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.secmuhkod = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.secmasmer = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.btnKaydet = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKaydetYeni = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYeni = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSil = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYazdir = New DevExpress.XtraBars.BarButtonItem()
        Me.btnListe = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.btnYeniCari = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSeciliCari = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSeciliMusteriHesapEkstresi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSeciliKarsiMusteriBilgileri = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSeciliKarMusteriHesapEkstresi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKayitBilgisi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnIlk = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOnceki = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSonraki = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSon = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKapat = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.StandaloneBarDockControl1 = New DevExpress.XtraBars.StandaloneBarDockControl()
        Me.BarButtonItem6 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYukari = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAsagi = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKopyala = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDisardanAl = New DevExpress.XtraBars.BarButtonItem()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.tabFisBilgileri = New DevExpress.XtraTab.XtraTabPage()
        Me.txtcarfisevrakno1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtcarfistar = New DevExpress.XtraEditors.DateEdit()
        Me.txtcarfisevrakno2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtcarfisevrakno3 = New DevExpress.XtraEditors.TextEdit()
        Me.txtcarfiscarkod = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtcarfiscarunvan = New DevExpress.XtraEditors.TextEdit()
        Me.txtcarfiscarkarsikod = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtcarfiscarkarsiunvan = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.txtcarfisozkod1 = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtcarfisozkod2 = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblOzkod3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtcarfisozkod3 = New DevExpress.XtraEditors.ButtonEdit()
        Me.lblOzkod2 = New DevExpress.XtraEditors.LabelControl()
        Me.lblOzkod1 = New DevExpress.XtraEditors.LabelControl()
        Me.lblkarcarunvan = New DevExpress.XtraEditors.LabelControl()
        Me.lblkarcarkod = New DevExpress.XtraEditors.LabelControl()
        Me.lblcarunvan = New DevExpress.XtraEditors.LabelControl()
        Me.lblcarkod = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.tabEkBilgiler = New DevExpress.XtraTab.XtraTabPage()
        Me.txtcarfisisykod = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtcarfismasmer = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.txtcarfisaciklama3 = New DevExpress.XtraEditors.TextEdit()
        Me.txtcarfisaciklama2 = New DevExpress.XtraEditors.TextEdit()
        Me.txtcarfisaciklama1 = New DevExpress.XtraEditors.TextEdit()
        Me.lblacik3 = New DevExpress.XtraEditors.LabelControl()
        Me.lblacik2 = New DevExpress.XtraEditors.LabelControl()
        Me.lblacik1 = New DevExpress.XtraEditors.LabelControl()
        Me.tabDuzenleme = New DevExpress.XtraTab.XtraTabPage()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.txtcarfisonaykod = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtcarfisonaytar = New DevExpress.XtraEditors.DateEdit()
        Me.txtcarfisonaynot = New DevExpress.XtraEditors.TextEdit()
        Me.txtcarfiskontkod = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtcarfiskonttar = New DevExpress.XtraEditors.DateEdit()
        Me.txtcarfiskontnot = New DevExpress.XtraEditors.TextEdit()
        Me.txtcarfishaznot = New DevExpress.XtraEditors.TextEdit()
        Me.txtcarfishaztar = New DevExpress.XtraEditors.DateEdit()
        Me.txtcarfishazkod = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.tabDovizDegerleri = New DevExpress.XtraTab.XtraTabPage()
        Me.txtcarfisdovkur = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtcarfiskartdovtop = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl()
        Me.txtcarfisdovtar = New DevExpress.XtraEditors.DateEdit()
        Me.txtcarfisdovkod = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtcarfisdovtur = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.tabBaglanti = New DevExpress.XtraTab.XtraTabPage()
        Me.txtcarfiskarrefno = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtcarfisrefno = New DevExpress.XtraEditors.TextEdit()
        Me.txtCarFisTipi = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl38 = New DevExpress.XtraEditors.LabelControl()
        Me.txtcarfissevno = New DevExpress.XtraEditors.ButtonEdit()
        Me.txtcarfistrntar = New DevExpress.XtraEditors.TextEdit()
        Me.txtcarfistrnrefno = New DevExpress.XtraEditors.TextEdit()
        Me.txtcarfistrntipi = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl35 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl33 = New DevExpress.XtraEditors.LabelControl()
        Me.txtcarfiskaynak = New DevExpress.XtraEditors.LookUpEdit()
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl()
        Me.lblKarsiRefTxt = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl()
        Me.txtcarfismuhrefno = New DevExpress.XtraEditors.ButtonEdit()
        Me.BarManager2 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.btnSatirEkle = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSatirSil = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOtoGenislik = New DevExpress.XtraBars.BarButtonItem()
        Me.btnYapistir = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDisaVer = New DevExpress.XtraBars.BarButtonItem()
        Me.btnKolonSecimi = New DevExpress.XtraBars.BarButtonItem()
        Me.BarDockControl1 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl2 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl3 = New DevExpress.XtraBars.BarDockControl()
        Me.BarDockControl4 = New DevExpress.XtraBars.BarDockControl()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridViewCariFisKalem = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colCARHARCARKOD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARHARCARUNVAN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARHARCARKARSIKOD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARHARCARKARSIUNVAN = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARHARISTIPNO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARHARISTIPKOD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARHAREVRAKNO = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARHARACIKLAMA = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARHARTUTAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.colCARHARDOVKOD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARHARDOVTUR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARHARDOVTUTAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARHARVADETAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARHARVALORTAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARHAROZKOD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARHARCSKENDI = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemCheckEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.colCARHARODENDI = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARHARACIKLAMA1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARHARACIKLAMA2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARHARACIKLAMA3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARHARMUHKOD = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARHARMASMER = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARHARIADEFLAG = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARHARKDVVADESI = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARHARKDVTUTAR = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCARHARALACAK = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.UserCariBakiye1 = New ObredexComponents.userCariBakiye()
        Me.GridControl3 = New DevExpress.XtraGrid.GridControl()
        Me.GridViewCariAltToplam = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.carisec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seckarsicar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secislemtip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secdovkod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secdovtur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secozkod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secodendi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secmuhkod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.secmasmer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.tabFisBilgileri.SuspendLayout()
        CType(Me.txtcarfisevrakno1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfistar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfistar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfisevrakno2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfisevrakno3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfiscarkod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfiscarunvan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfiscarkarsikod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfiscarkarsiunvan.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.txtcarfisozkod1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfisozkod2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfisozkod3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabEkBilgiler.SuspendLayout()
        CType(Me.txtcarfisisykod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfismasmer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfisaciklama3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfisaciklama2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfisaciklama1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDuzenleme.SuspendLayout()
        CType(Me.txtcarfisonaykod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfisonaytar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfisonaytar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfisonaynot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfiskontkod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfiskonttar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfiskonttar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfiskontnot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfishaznot.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfishaztar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfishaztar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfishazkod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDovizDegerleri.SuspendLayout()
        CType(Me.txtcarfisdovkur.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfiskartdovtop.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfisdovtar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfisdovtar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfisdovkod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfisdovtur.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBaglanti.SuspendLayout()
        CType(Me.txtcarfiskarrefno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfisrefno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCarFisTipi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfissevno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfistrntar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfistrnrefno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfistrntipi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfiskaynak.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtcarfismuhrefno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCariFisKalem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.GridControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewCariAltToplam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'carisec
        '
        Me.carisec.AutoHeight = False
        Me.carisec.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.carisec.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.carisec.Name = "carisec"
        '
        'seckarsicar
        '
        Me.seckarsicar.AutoHeight = False
        Me.seckarsicar.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.seckarsicar.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.seckarsicar.Name = "seckarsicar"
        '
        'secislemtip
        '
        Me.secislemtip.AutoHeight = False
        Me.secislemtip.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.secislemtip.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ISLEMNO", "Name1", 20, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Default, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ISLEMKOD", "Name2")})
        Me.secislemtip.Name = "secislemtip"
        Me.secislemtip.NullText = ""
        Me.secislemtip.ShowHeader = False
        '
        'secdovkod
        '
        Me.secdovkod.AutoHeight = False
        EditorButtonImageOptions1.Image = Global.DortaNex.My.Resources.Resources.formatnumbercurrency_16x16
        Me.secdovkod.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(CType((Global.System.Windows.Forms.Keys.LButton Or Global.System.Windows.Forms.Keys.MButton Or Global.System.Windows.Forms.Keys.Back Or Global.System.Windows.Forms.Keys.Alt), Global.System.Windows.Forms.Keys)), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.secdovkod.Name = "secdovkod"
        '
        'secdovtur
        '
        Me.secdovtur.AutoHeight = False
        Me.secdovtur.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(CType((Global.System.Windows.Forms.Keys.LButton Or Global.System.Windows.Forms.Keys.MButton Or Global.System.Windows.Forms.Keys.Back Or Global.System.Windows.Forms.Keys.Alt), Global.System.Windows.Forms.Keys)), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.secdovtur.Name = "secdovtur"
        '
        'secozkod
        '
        Me.secozkod.AutoHeight = False
        Me.secozkod.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(CType((Global.System.Windows.Forms.Keys.LButton Or Global.System.Windows.Forms.Keys.MButton Or Global.System.Windows.Forms.Keys.Back Or Global.System.Windows.Forms.Keys.Alt), Global.System.Windows.Forms.Keys)), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.secozkod.Name = "secozkod"
        '
        'secodendi
        '
        Me.secodendi.AutoHeight = False
        Me.secodendi.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgToggle1
        Me.secodendi.Name = "secodendi"
        Me.secodendi.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        '
        'secmuhkod
        '
        Me.secmuhkod.AutoHeight = False
        Me.secmuhkod.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(CType((Global.System.Windows.Forms.Keys.LButton Or Global.System.Windows.Forms.Keys.MButton Or Global.System.Windows.Forms.Keys.Back Or Global.System.Windows.Forms.Keys.Alt), Global.System.Windows.Forms.Keys)), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.secmuhkod.Name = "secmuhkod"
        '
        'secmasmer
        '
        Me.secmasmer.AutoHeight = False
        Me.secmasmer.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(CType((Global.System.Windows.Forms.Keys.LButton Or Global.System.Windows.Forms.Keys.MButton Or Global.System.Windows.Forms.Keys.Back Or Global.System.Windows.Forms.Keys.Alt), Global.System.Windows.Forms.Keys)), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.secmasmer.Name = "secmasmer"
        '
        'BarManager1
        '
        Me.BarManager1.AllowCustomization = False
        Me.BarManager1.AllowQuickCustomization = False
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.DockControls.Add(Me.StandaloneBarDockControl1)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnKaydet, Me.btnKaydetYeni, Me.btnSil, Me.btnYazdir, Me.btnListe, Me.BarButtonItem6, Me.BarSubItem1, Me.btnKapat, Me.btnYeni, Me.btnYeniCari, Me.btnSeciliCari, Me.btnYukari, Me.btnAsagi, Me.btnKopyala, Me.btnDisardanAl, Me.btnKayitBilgisi, Me.btnIlk, Me.btnOnceki, Me.btnSonraki, Me.btnSon, Me.btnSeciliMusteriHesapEkstresi, Me.btnSeciliKarsiMusteriBilgileri, Me.btnSeciliKarMusteriHesapEkstresi})
        Me.BarManager1.MaxItemId = 36
        '
        'Bar1
        '
        Me.Bar1.BarName = "Tools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKaydet, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKaydetYeni, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnYeni, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSil, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnYazdir, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnListe, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.BarSubItem1, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.btnIlk, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnOnceki), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSonraki), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSon), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKapat, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DrawBorder = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.RotateWhenVertical = False
        Me.Bar1.Text = "Tools"
        '
        'btnKaydet
        '
        Me.btnKaydet.Caption = "Kaydet"
        Me.btnKaydet.Id = 0
        Me.btnKaydet.ImageOptions.Image = CType(resources.GetObject("btnKaydet.ImageOptions.Image"), System.Drawing.Image)
        Me.btnKaydet.ImageOptions.LargeImage = CType(resources.GetObject("btnKaydet.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnKaydet.ItemShortcut = New DevExpress.XtraBars.BarShortcut(Global.System.Windows.Forms.Keys.F2)
        Me.btnKaydet.Name = "btnKaydet"
        ToolTipTitleItem1.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipTitleItem1.ImageOptions.Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        ToolTipTitleItem1.Text = "<b>Kaydet</b>"
        ToolTipItem1.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem1.Text = "<b>Kısayol Tuşu (F2)</b>"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipSeparatorItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.btnKaydet.SuperTip = SuperToolTip1
        '
        'btnKaydetYeni
        '
        Me.btnKaydetYeni.Caption = "Kaydet && Yeni"
        Me.btnKaydetYeni.Id = 1
        Me.btnKaydetYeni.ImageOptions.Image = CType(resources.GetObject("btnKaydetYeni.ImageOptions.Image"), System.Drawing.Image)
        Me.btnKaydetYeni.ImageOptions.LargeImage = CType(resources.GetObject("btnKaydetYeni.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnKaydetYeni.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((Global.System.Windows.Forms.Keys.Shift Or Global.System.Windows.Forms.Keys.F2), Global.System.Windows.Forms.Keys))
        Me.btnKaydetYeni.Name = "btnKaydetYeni"
        ToolTipTitleItem2.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipTitleItem2.ImageOptions.Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        ToolTipTitleItem2.Text = "<b>Kaydet && Yeni</b>"
        ToolTipItem2.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem2.Text = "<b>Kısayol Tuşu : Shift + F2</b>"
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        SuperToolTip2.Items.Add(ToolTipSeparatorItem2)
        SuperToolTip2.Items.Add(ToolTipItem2)
        Me.btnKaydetYeni.SuperTip = SuperToolTip2
        '
        'btnYeni
        '
        Me.btnYeni.Caption = "Yeni"
        Me.btnYeni.Id = 12
        Me.btnYeni.ImageOptions.Image = CType(resources.GetObject("btnYeni.ImageOptions.Image"), System.Drawing.Image)
        Me.btnYeni.ImageOptions.LargeImage = CType(resources.GetObject("btnYeni.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnYeni.Name = "btnYeni"
        ToolTipTitleItem3.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipTitleItem3.ImageOptions.Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        ToolTipTitleItem3.Text = "<b>Yeni</b>"
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        Me.btnYeni.SuperTip = SuperToolTip3
        '
        'btnSil
        '
        Me.btnSil.Caption = "Sil"
        Me.btnSil.Id = 2
        Me.btnSil.ImageOptions.Image = CType(resources.GetObject("btnSil.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSil.ImageOptions.LargeImage = CType(resources.GetObject("btnSil.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnSil.Name = "btnSil"
        ToolTipTitleItem4.ImageOptions.Image = CType(resources.GetObject("resource.Image3"), System.Drawing.Image)
        ToolTipTitleItem4.Text = "Sil "
        SuperToolTip4.Items.Add(ToolTipTitleItem4)
        Me.btnSil.SuperTip = SuperToolTip4
        '
        'btnYazdir
        '
        Me.btnYazdir.Caption = "Yazdır"
        Me.btnYazdir.Id = 3
        Me.btnYazdir.ImageOptions.Image = CType(resources.GetObject("btnYazdir.ImageOptions.Image"), System.Drawing.Image)
        Me.btnYazdir.ImageOptions.LargeImage = CType(resources.GetObject("btnYazdir.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnYazdir.ItemShortcut = New DevExpress.XtraBars.BarShortcut(Global.System.Windows.Forms.Keys.F4)
        Me.btnYazdir.Name = "btnYazdir"
        ToolTipTitleItem5.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipTitleItem5.ImageOptions.Image = CType(resources.GetObject("resource.Image4"), System.Drawing.Image)
        ToolTipTitleItem5.Text = "<b>Yazdır</b>"
        SuperToolTip5.Items.Add(ToolTipTitleItem5)
        Me.btnYazdir.SuperTip = SuperToolTip5
        '
        'btnListe
        '
        Me.btnListe.Caption = "Liste"
        Me.btnListe.Id = 4
        Me.btnListe.ImageOptions.Image = CType(resources.GetObject("btnListe.ImageOptions.Image"), System.Drawing.Image)
        Me.btnListe.ImageOptions.LargeImage = CType(resources.GetObject("btnListe.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnListe.ItemShortcut = New DevExpress.XtraBars.BarShortcut(Global.System.Windows.Forms.Keys.F7)
        Me.btnListe.Name = "btnListe"
        ToolTipTitleItem6.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipTitleItem6.ImageOptions.Image = CType(resources.GetObject("resource.Image5"), System.Drawing.Image)
        ToolTipTitleItem6.Text = "<b>Liste</b>"
        ToolTipItem3.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem3.Text = "<b>Kısayol Tuşu : F7</b>"
        SuperToolTip6.Items.Add(ToolTipTitleItem6)
        SuperToolTip6.Items.Add(ToolTipSeparatorItem3)
        SuperToolTip6.Items.Add(ToolTipItem3)
        Me.btnListe.SuperTip = SuperToolTip6
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "Detay Bilgi"
        Me.BarSubItem1.Id = 6
        Me.BarSubItem1.ImageOptions.Image = CType(resources.GetObject("BarSubItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarSubItem1.ImageOptions.LargeImage = CType(resources.GetObject("BarSubItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarSubItem1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnYeniCari), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSeciliCari), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSeciliMusteriHesapEkstresi), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSeciliKarsiMusteriBilgileri), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSeciliKarMusteriHesapEkstresi), New DevExpress.XtraBars.LinkPersistInfo(Me.btnKayitBilgisi, True)})
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'btnYeniCari
        '
        Me.btnYeniCari.Caption = "Yeni Cari Kartı"
        Me.btnYeniCari.Id = 13
        Me.btnYeniCari.ImageOptions.Image = CType(resources.GetObject("btnYeniCari.ImageOptions.Image"), System.Drawing.Image)
        Me.btnYeniCari.ImageOptions.LargeImage = CType(resources.GetObject("btnYeniCari.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnYeniCari.Name = "btnYeniCari"
        '
        'btnSeciliCari
        '
        Me.btnSeciliCari.Caption = "Seçili Cari Bilgileri"
        Me.btnSeciliCari.Id = 14
        Me.btnSeciliCari.ImageOptions.Image = CType(resources.GetObject("btnSeciliCari.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSeciliCari.ItemShortcut = New DevExpress.XtraBars.BarShortcut(Global.System.Windows.Forms.Keys.F6)
        Me.btnSeciliCari.Name = "btnSeciliCari"
        '
        'btnSeciliMusteriHesapEkstresi
        '
        Me.btnSeciliMusteriHesapEkstresi.Caption = "Seçili Cari Hesap Ekstresi"
        Me.btnSeciliMusteriHesapEkstresi.Id = 33
        Me.btnSeciliMusteriHesapEkstresi.ImageOptions.Image = Global.DortaNex.My.Resources.Resources.boreport2_16x163
        Me.btnSeciliMusteriHesapEkstresi.ImageOptions.LargeImage = Global.DortaNex.My.Resources.Resources.boreport2_32x32
        Me.btnSeciliMusteriHesapEkstresi.Name = "btnSeciliMusteriHesapEkstresi"
        '
        'btnSeciliKarsiMusteriBilgileri
        '
        Me.btnSeciliKarsiMusteriBilgileri.Caption = "Seçili Karşı Cari Bilgileri"
        Me.btnSeciliKarsiMusteriBilgileri.Id = 34
        Me.btnSeciliKarsiMusteriBilgileri.ImageOptions.Image = CType(resources.GetObject("btnSeciliKarsiMusteriBilgileri.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSeciliKarsiMusteriBilgileri.ImageOptions.LargeImage = Global.DortaNex.My.Resources.Resources.buy_32x32
        Me.btnSeciliKarsiMusteriBilgileri.Name = "btnSeciliKarsiMusteriBilgileri"
        '
        'btnSeciliKarMusteriHesapEkstresi
        '
        Me.btnSeciliKarMusteriHesapEkstresi.Caption = "Seçili Karşı Cari Hesap Ekstresi"
        Me.btnSeciliKarMusteriHesapEkstresi.Id = 35
        Me.btnSeciliKarMusteriHesapEkstresi.ImageOptions.Image = Global.DortaNex.My.Resources.Resources.boreport2_16x164
        Me.btnSeciliKarMusteriHesapEkstresi.ImageOptions.LargeImage = Global.DortaNex.My.Resources.Resources.boreport2_32x321
        Me.btnSeciliKarMusteriHesapEkstresi.Name = "btnSeciliKarMusteriHesapEkstresi"
        '
        'btnKayitBilgisi
        '
        Me.btnKayitBilgisi.Caption = "Kayıt Bilgisi"
        Me.btnKayitBilgisi.Id = 28
        Me.btnKayitBilgisi.ImageOptions.Image = CType(resources.GetObject("btnKayitBilgisi.ImageOptions.Image"), System.Drawing.Image)
        Me.btnKayitBilgisi.ImageOptions.LargeImage = CType(resources.GetObject("btnKayitBilgisi.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnKayitBilgisi.ItemShortcut = New DevExpress.XtraBars.BarShortcut(Global.System.Windows.Forms.Keys.F8)
        Me.btnKayitBilgisi.Name = "btnKayitBilgisi"
        '
        'btnIlk
        '
        Me.btnIlk.Caption = "İlk Cari Fişi"
        Me.btnIlk.Id = 29
        Me.btnIlk.ImageOptions.Image = CType(resources.GetObject("btnIlk.ImageOptions.Image"), System.Drawing.Image)
        Me.btnIlk.ImageOptions.LargeImage = CType(resources.GetObject("btnIlk.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnIlk.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((Global.System.Windows.Forms.Keys.Control Or Global.System.Windows.Forms.Keys.F11), Global.System.Windows.Forms.Keys))
        Me.btnIlk.Name = "btnIlk"
        '
        'btnOnceki
        '
        Me.btnOnceki.Caption = "Önceki Cari Fişi"
        Me.btnOnceki.Id = 30
        Me.btnOnceki.ImageOptions.Image = CType(resources.GetObject("btnOnceki.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOnceki.ImageOptions.LargeImage = CType(resources.GetObject("btnOnceki.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnOnceki.ItemShortcut = New DevExpress.XtraBars.BarShortcut(Global.System.Windows.Forms.Keys.F11)
        Me.btnOnceki.Name = "btnOnceki"
        '
        'btnSonraki
        '
        Me.btnSonraki.Caption = "Sonraki Cari Fişi"
        Me.btnSonraki.Id = 31
        Me.btnSonraki.ImageOptions.Image = CType(resources.GetObject("btnSonraki.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSonraki.ImageOptions.LargeImage = CType(resources.GetObject("btnSonraki.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnSonraki.ItemShortcut = New DevExpress.XtraBars.BarShortcut(Global.System.Windows.Forms.Keys.F12)
        Me.btnSonraki.Name = "btnSonraki"
        '
        'btnSon
        '
        Me.btnSon.Caption = "Son Cari Fişi"
        Me.btnSon.Id = 32
        Me.btnSon.ImageOptions.Image = CType(resources.GetObject("btnSon.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSon.ImageOptions.LargeImage = CType(resources.GetObject("btnSon.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnSon.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((Global.System.Windows.Forms.Keys.Control Or Global.System.Windows.Forms.Keys.F12), Global.System.Windows.Forms.Keys))
        Me.btnSon.Name = "btnSon"
        '
        'btnKapat
        '
        Me.btnKapat.Caption = "Kapat"
        Me.btnKapat.Id = 7
        Me.btnKapat.ImageOptions.Image = CType(resources.GetObject("btnKapat.ImageOptions.Image"), System.Drawing.Image)
        Me.btnKapat.ImageOptions.LargeImage = CType(resources.GetObject("btnKapat.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnKapat.ItemShortcut = New DevExpress.XtraBars.BarShortcut(Global.System.Windows.Forms.Keys.Escape)
        Me.btnKapat.Name = "btnKapat"
        ToolTipTitleItem7.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipTitleItem7.ImageOptions.Image = CType(resources.GetObject("resource.Image6"), System.Drawing.Image)
        ToolTipTitleItem7.Text = "<b>Kapat</b>"
        ToolTipItem4.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem4.Text = "<b>Kısayol Tuşu : Escape</b>"
        SuperToolTip7.Items.Add(ToolTipTitleItem7)
        SuperToolTip7.Items.Add(ToolTipSeparatorItem4)
        SuperToolTip7.Items.Add(ToolTipItem4)
        Me.btnKapat.SuperTip = SuperToolTip7
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(1430, 28)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 720)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(1430, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 28)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 692)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1430, 28)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 692)
        '
        'StandaloneBarDockControl1
        '
        Me.StandaloneBarDockControl1.CausesValidation = False
        Me.StandaloneBarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.StandaloneBarDockControl1.Location = New System.Drawing.Point(2, 27)
        Me.StandaloneBarDockControl1.Manager = Me.BarManager1
        Me.StandaloneBarDockControl1.Name = "StandaloneBarDockControl1"
        Me.StandaloneBarDockControl1.Size = New System.Drawing.Size(1426, 27)
        Me.StandaloneBarDockControl1.Text = "StandaloneBarDockControl1"
        '
        'BarButtonItem6
        '
        Me.BarButtonItem6.Caption = "BarButtonItem6"
        Me.BarButtonItem6.Id = 5
        Me.BarButtonItem6.Name = "BarButtonItem6"
        '
        'btnYukari
        '
        Me.btnYukari.Caption = "Yukarı"
        Me.btnYukari.Id = 21
        Me.btnYukari.ImageOptions.Image = CType(resources.GetObject("btnYukari.ImageOptions.Image"), System.Drawing.Image)
        Me.btnYukari.ImageOptions.LargeImage = CType(resources.GetObject("btnYukari.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnYukari.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((Global.System.Windows.Forms.Keys.Alt Or Global.System.Windows.Forms.Keys.W), Global.System.Windows.Forms.Keys))
        Me.btnYukari.Name = "btnYukari"
        '
        'btnAsagi
        '
        Me.btnAsagi.Caption = "Aşağı"
        Me.btnAsagi.Id = 22
        Me.btnAsagi.ImageOptions.Image = CType(resources.GetObject("btnAsagi.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAsagi.ImageOptions.LargeImage = CType(resources.GetObject("btnAsagi.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnAsagi.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((Global.System.Windows.Forms.Keys.Alt Or Global.System.Windows.Forms.Keys.S), Global.System.Windows.Forms.Keys))
        Me.btnAsagi.Name = "btnAsagi"
        '
        'btnKopyala
        '
        Me.btnKopyala.Caption = "Kopyala"
        Me.btnKopyala.Id = 23
        Me.btnKopyala.ImageOptions.Image = CType(resources.GetObject("btnKopyala.ImageOptions.Image"), System.Drawing.Image)
        Me.btnKopyala.ImageOptions.LargeImage = CType(resources.GetObject("btnKopyala.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnKopyala.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((Global.System.Windows.Forms.Keys.Control Or Global.System.Windows.Forms.Keys.Shift Or Global.System.Windows.Forms.Keys.Multiply), Global.System.Windows.Forms.Keys))
        Me.btnKopyala.Name = "btnKopyala"
        ToolTipItem5.AllowHtmlText = DevExpress.Utils.DefaultBoolean.[True]
        ToolTipItem5.Text = "<b>Kopyala (Ctrl+Shift+*)</b>"
        SuperToolTip8.Items.Add(ToolTipItem5)
        Me.btnKopyala.SuperTip = SuperToolTip8
        '
        'btnDisardanAl
        '
        Me.btnDisardanAl.Caption = "Dışardan al"
        Me.btnDisardanAl.Id = 24
        Me.btnDisardanAl.ImageOptions.Image = CType(resources.GetObject("btnDisardanAl.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDisardanAl.ImageOptions.LargeImage = CType(resources.GetObject("btnDisardanAl.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnDisardanAl.Name = "btnDisardanAl"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 28)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.tabFisBilgileri
        Me.XtraTabControl1.Size = New System.Drawing.Size(1430, 148)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabFisBilgileri, Me.tabEkBilgiler, Me.tabDuzenleme, Me.tabDovizDegerleri, Me.tabBaglanti})
        '
        'tabFisBilgileri
        '
        Me.tabFisBilgileri.Controls.Add(Me.txtcarfisevrakno1)
        Me.tabFisBilgileri.Controls.Add(Me.txtcarfistar)
        Me.tabFisBilgileri.Controls.Add(Me.txtcarfisevrakno2)
        Me.tabFisBilgileri.Controls.Add(Me.txtcarfisevrakno3)
        Me.tabFisBilgileri.Controls.Add(Me.txtcarfiscarkod)
        Me.tabFisBilgileri.Controls.Add(Me.txtcarfiscarunvan)
        Me.tabFisBilgileri.Controls.Add(Me.txtcarfiscarkarsikod)
        Me.tabFisBilgileri.Controls.Add(Me.txtcarfiscarkarsiunvan)
        Me.tabFisBilgileri.Controls.Add(Me.GroupControl1)
        Me.tabFisBilgileri.Controls.Add(Me.lblkarcarunvan)
        Me.tabFisBilgileri.Controls.Add(Me.lblkarcarkod)
        Me.tabFisBilgileri.Controls.Add(Me.lblcarunvan)
        Me.tabFisBilgileri.Controls.Add(Me.lblcarkod)
        Me.tabFisBilgileri.Controls.Add(Me.LabelControl4)
        Me.tabFisBilgileri.Controls.Add(Me.LabelControl3)
        Me.tabFisBilgileri.Controls.Add(Me.LabelControl2)
        Me.tabFisBilgileri.Controls.Add(Me.LabelControl1)
        Me.tabFisBilgileri.ImageOptions.Image = CType(resources.GetObject("tabFisBilgileri.ImageOptions.Image"), System.Drawing.Image)
        Me.tabFisBilgileri.Name = "tabFisBilgileri"
        Me.tabFisBilgileri.Size = New System.Drawing.Size(1428, 116)
        Me.tabFisBilgileri.Text = "Fiş Bilgileri"
        '
        'txtcarfisevrakno1
        '
        Me.txtcarfisevrakno1.EnterMoveNextControl = True
        Me.txtcarfisevrakno1.Location = New System.Drawing.Point(94, 38)
        Me.txtcarfisevrakno1.Name = "txtcarfisevrakno1"
        Me.txtcarfisevrakno1.Properties.Appearance.BackColor = System.Drawing.SystemColors.Info
        Me.txtcarfisevrakno1.Properties.Appearance.Options.UseBackColor = True
        Me.txtcarfisevrakno1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Left, "", 23, True, True, False, EditorButtonImageOptions6, New DevExpress.Utils.KeyShortcut(CType((Global.System.Windows.Forms.Keys.LButton Or Global.System.Windows.Forms.Keys.MButton Or Global.System.Windows.Forms.Keys.Back Or Global.System.Windows.Forms.Keys.Alt), Global.System.Windows.Forms.Keys)), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtcarfisevrakno1.Properties.MaxLength = 40
        Me.txtcarfisevrakno1.Size = New System.Drawing.Size(163, 20)
        Me.txtcarfisevrakno1.TabIndex = 1
        '
        'txtcarfistar
        '
        Me.txtcarfistar.EditValue = Nothing
        Me.txtcarfistar.EnterMoveNextControl = True
        Me.txtcarfistar.Location = New System.Drawing.Point(94, 14)
        Me.txtcarfistar.Name = "txtcarfistar"
        Me.txtcarfistar.Properties.AutoHeight = False
        Me.txtcarfistar.Properties.BeepOnError = True
        EditorButtonImageOptions7.Image = CType(resources.GetObject("EditorButtonImageOptions8.Image"), System.Drawing.Image)
        Me.txtcarfistar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions7, New DevExpress.Utils.KeyShortcut(Global.System.Windows.Forms.Keys.None), SerializableAppearanceObject25, SerializableAppearanceObject26, SerializableAppearanceObject27, SerializableAppearanceObject28, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtcarfistar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtcarfistar.Properties.Mask.BeepOnError = True
        Me.txtcarfistar.Properties.MaskSettings.Set("mask", "d")
        Me.txtcarfistar.Size = New System.Drawing.Size(163, 20)
        Me.txtcarfistar.TabIndex = 0
        '
        'txtcarfisevrakno2
        '
        Me.txtcarfisevrakno2.EnterMoveNextControl = True
        Me.txtcarfisevrakno2.Location = New System.Drawing.Point(94, 62)
        Me.txtcarfisevrakno2.Name = "txtcarfisevrakno2"
        Me.txtcarfisevrakno2.Properties.MaxLength = 40
        Me.txtcarfisevrakno2.Size = New System.Drawing.Size(163, 20)
        Me.txtcarfisevrakno2.TabIndex = 2
        '
        'txtcarfisevrakno3
        '
        Me.txtcarfisevrakno3.EnterMoveNextControl = True
        Me.txtcarfisevrakno3.Location = New System.Drawing.Point(94, 86)
        Me.txtcarfisevrakno3.Name = "txtcarfisevrakno3"
        Me.txtcarfisevrakno3.Properties.MaxLength = 40
        Me.txtcarfisevrakno3.Size = New System.Drawing.Size(163, 20)
        Me.txtcarfisevrakno3.TabIndex = 3
        '
        'txtcarfiscarkod
        '
        Me.txtcarfiscarkod.EnterMoveNextControl = True
        Me.txtcarfiscarkod.Location = New System.Drawing.Point(393, 14)
        Me.txtcarfiscarkod.Name = "txtcarfiscarkod"
        Me.txtcarfiscarkod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions8, New DevExpress.Utils.KeyShortcut(CType((Global.System.Windows.Forms.Keys.LButton Or Global.System.Windows.Forms.Keys.MButton Or Global.System.Windows.Forms.Keys.Back Or Global.System.Windows.Forms.Keys.Alt), Global.System.Windows.Forms.Keys)), SerializableAppearanceObject29, SerializableAppearanceObject30, SerializableAppearanceObject31, SerializableAppearanceObject32, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtcarfiscarkod.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtcarfiscarkod.Properties.MaxLength = 40
        Me.txtcarfiscarkod.Size = New System.Drawing.Size(163, 20)
        Me.txtcarfiscarkod.TabIndex = 4
        '
        'txtcarfiscarunvan
        '
        Me.txtcarfiscarunvan.EnterMoveNextControl = True
        Me.txtcarfiscarunvan.Location = New System.Drawing.Point(393, 38)
        Me.txtcarfiscarunvan.Name = "txtcarfiscarunvan"
        Me.txtcarfiscarunvan.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtcarfiscarunvan.Properties.MaxLength = 80
        Me.txtcarfiscarunvan.Size = New System.Drawing.Size(341, 20)
        Me.txtcarfiscarunvan.TabIndex = 5
        '
        'txtcarfiscarkarsikod
        '
        Me.txtcarfiscarkarsikod.EnterMoveNextControl = True
        Me.txtcarfiscarkarsikod.Location = New System.Drawing.Point(393, 62)
        Me.txtcarfiscarkarsikod.Name = "txtcarfiscarkarsikod"
        Me.txtcarfiscarkarsikod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions9, New DevExpress.Utils.KeyShortcut(CType((Global.System.Windows.Forms.Keys.LButton Or Global.System.Windows.Forms.Keys.MButton Or Global.System.Windows.Forms.Keys.Back Or Global.System.Windows.Forms.Keys.Alt), Global.System.Windows.Forms.Keys)), SerializableAppearanceObject33, SerializableAppearanceObject34, SerializableAppearanceObject35, SerializableAppearanceObject36, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtcarfiscarkarsikod.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtcarfiscarkarsikod.Properties.MaxLength = 40
        Me.txtcarfiscarkarsikod.Size = New System.Drawing.Size(163, 20)
        Me.txtcarfiscarkarsikod.TabIndex = 6
        '
        'txtcarfiscarkarsiunvan
        '
        Me.txtcarfiscarkarsiunvan.EnterMoveNextControl = True
        Me.txtcarfiscarkarsiunvan.Location = New System.Drawing.Point(393, 86)
        Me.txtcarfiscarkarsiunvan.Name = "txtcarfiscarkarsiunvan"
        Me.txtcarfiscarkarsiunvan.Properties.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtcarfiscarkarsiunvan.Properties.MaxLength = 80
        Me.txtcarfiscarkarsiunvan.Size = New System.Drawing.Size(341, 20)
        Me.txtcarfiscarkarsiunvan.TabIndex = 7
        '
        'GroupControl1
        '
        Me.GroupControl1.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl1.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl1.Controls.Add(Me.txtcarfisozkod1)
        Me.GroupControl1.Controls.Add(Me.txtcarfisozkod2)
        Me.GroupControl1.Controls.Add(Me.lblOzkod3)
        Me.GroupControl1.Controls.Add(Me.txtcarfisozkod3)
        Me.GroupControl1.Controls.Add(Me.lblOzkod2)
        Me.GroupControl1.Controls.Add(Me.lblOzkod1)
        Me.GroupControl1.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupControl1.Location = New System.Drawing.Point(1166, 0)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(262, 116)
        Me.GroupControl1.TabIndex = 8
        Me.GroupControl1.Text = "Özel Kodlar"
        '
        'txtcarfisozkod1
        '
        Me.txtcarfisozkod1.EnterMoveNextControl = True
        Me.txtcarfisozkod1.Location = New System.Drawing.Point(95, 37)
        Me.txtcarfisozkod1.Name = "txtcarfisozkod1"
        Me.txtcarfisozkod1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions10, New DevExpress.Utils.KeyShortcut(CType((Global.System.Windows.Forms.Keys.LButton Or Global.System.Windows.Forms.Keys.MButton Or Global.System.Windows.Forms.Keys.Back Or Global.System.Windows.Forms.Keys.Alt), Global.System.Windows.Forms.Keys)), SerializableAppearanceObject37, SerializableAppearanceObject38, SerializableAppearanceObject39, SerializableAppearanceObject40, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtcarfisozkod1.Properties.MaxLength = 10
        Me.txtcarfisozkod1.Size = New System.Drawing.Size(150, 20)
        Me.txtcarfisozkod1.TabIndex = 0
        Me.txtcarfisozkod1.Tag = "6"
        '
        'txtcarfisozkod2
        '
        Me.txtcarfisozkod2.EnterMoveNextControl = True
        Me.txtcarfisozkod2.Location = New System.Drawing.Point(95, 61)
        Me.txtcarfisozkod2.Name = "txtcarfisozkod2"
        Me.txtcarfisozkod2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions11, New DevExpress.Utils.KeyShortcut(CType((Global.System.Windows.Forms.Keys.LButton Or Global.System.Windows.Forms.Keys.MButton Or Global.System.Windows.Forms.Keys.Back Or Global.System.Windows.Forms.Keys.Alt), Global.System.Windows.Forms.Keys)), SerializableAppearanceObject41, SerializableAppearanceObject42, SerializableAppearanceObject43, SerializableAppearanceObject44, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtcarfisozkod2.Properties.MaxLength = 10
        Me.txtcarfisozkod2.Size = New System.Drawing.Size(150, 20)
        Me.txtcarfisozkod2.TabIndex = 1
        Me.txtcarfisozkod2.Tag = "7"
        '
        'lblOzkod3
        '
        Me.lblOzkod3.Location = New System.Drawing.Point(5, 88)
        Me.lblOzkod3.Name = "lblOzkod3"
        Me.lblOzkod3.Size = New System.Drawing.Size(51, 13)
        Me.lblOzkod3.TabIndex = 20
        Me.lblOzkod3.Text = "Özel Kod 3"
        '
        'txtcarfisozkod3
        '
        Me.txtcarfisozkod3.EnterMoveNextControl = True
        Me.txtcarfisozkod3.Location = New System.Drawing.Point(95, 85)
        Me.txtcarfisozkod3.Name = "txtcarfisozkod3"
        Me.txtcarfisozkod3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions12, New DevExpress.Utils.KeyShortcut(CType((Global.System.Windows.Forms.Keys.LButton Or Global.System.Windows.Forms.Keys.MButton Or Global.System.Windows.Forms.Keys.Back Or Global.System.Windows.Forms.Keys.Alt), Global.System.Windows.Forms.Keys)), SerializableAppearanceObject45, SerializableAppearanceObject46, SerializableAppearanceObject47, SerializableAppearanceObject48, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtcarfisozkod3.Properties.MaxLength = 10
        Me.txtcarfisozkod3.Size = New System.Drawing.Size(150, 20)
        Me.txtcarfisozkod3.TabIndex = 2
        Me.txtcarfisozkod3.Tag = "8"
        '
        'lblOzkod2
        '
        Me.lblOzkod2.Location = New System.Drawing.Point(5, 64)
        Me.lblOzkod2.Name = "lblOzkod2"
        Me.lblOzkod2.Size = New System.Drawing.Size(51, 13)
        Me.lblOzkod2.TabIndex = 18
        Me.lblOzkod2.Text = "Özel Kod 2"
        '
        'lblOzkod1
        '
        Me.lblOzkod1.Location = New System.Drawing.Point(5, 40)
        Me.lblOzkod1.Name = "lblOzkod1"
        Me.lblOzkod1.Size = New System.Drawing.Size(51, 13)
        Me.lblOzkod1.TabIndex = 17
        Me.lblOzkod1.Text = "Özel Kod 1"
        '
        'lblkarcarunvan
        '
        Me.lblkarcarunvan.Location = New System.Drawing.Point(283, 89)
        Me.lblkarcarunvan.Name = "lblkarcarunvan"
        Me.lblkarcarunvan.Size = New System.Drawing.Size(81, 13)
        Me.lblkarcarunvan.TabIndex = 11
        Me.lblkarcarunvan.Text = "Karşı Cari Ünvanı"
        '
        'lblkarcarkod
        '
        Me.lblkarcarkod.Location = New System.Drawing.Point(283, 65)
        Me.lblkarcarkod.Name = "lblkarcarkod"
        Me.lblkarcarkod.Size = New System.Drawing.Size(72, 13)
        Me.lblkarcarkod.TabIndex = 10
        Me.lblkarcarkod.Text = "Karşı Cari Kodu"
        '
        'lblcarunvan
        '
        Me.lblcarunvan.Location = New System.Drawing.Point(283, 41)
        Me.lblcarunvan.Name = "lblcarunvan"
        Me.lblcarunvan.Size = New System.Drawing.Size(55, 13)
        Me.lblcarunvan.TabIndex = 9
        Me.lblcarunvan.Text = "Cari Ünvanı"
        '
        'lblcarkod
        '
        Me.lblcarkod.Location = New System.Drawing.Point(283, 17)
        Me.lblcarkod.Name = "lblcarkod"
        Me.lblcarkod.Size = New System.Drawing.Size(46, 13)
        Me.lblcarkod.TabIndex = 8
        Me.lblcarkod.Text = "Cari Kodu"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(11, 89)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl4.TabIndex = 4
        Me.LabelControl4.Text = "Evrak No 3"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(11, 65)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl3.TabIndex = 3
        Me.LabelControl3.Text = "Evrak No 2"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(11, 41)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "Evrak No 1"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(11, 17)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(42, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Fiş Tarihi"
        '
        'tabEkBilgiler
        '
        Me.tabEkBilgiler.Controls.Add(Me.txtcarfisisykod)
        Me.tabEkBilgiler.Controls.Add(Me.txtcarfismasmer)
        Me.tabEkBilgiler.Controls.Add(Me.LabelControl20)
        Me.tabEkBilgiler.Controls.Add(Me.LabelControl19)
        Me.tabEkBilgiler.Controls.Add(Me.txtcarfisaciklama3)
        Me.tabEkBilgiler.Controls.Add(Me.txtcarfisaciklama2)
        Me.tabEkBilgiler.Controls.Add(Me.txtcarfisaciklama1)
        Me.tabEkBilgiler.Controls.Add(Me.lblacik3)
        Me.tabEkBilgiler.Controls.Add(Me.lblacik2)
        Me.tabEkBilgiler.Controls.Add(Me.lblacik1)
        Me.tabEkBilgiler.ImageOptions.Image = CType(resources.GetObject("tabEkBilgiler.ImageOptions.Image"), System.Drawing.Image)
        Me.tabEkBilgiler.Name = "tabEkBilgiler"
        Me.tabEkBilgiler.Size = New System.Drawing.Size(1428, 116)
        Me.tabEkBilgiler.Text = "Ek Bilgiler"
        '
        'txtcarfisisykod
        '
        Me.txtcarfisisykod.EnterMoveNextControl = True
        Me.txtcarfisisykod.Location = New System.Drawing.Point(614, 14)
        Me.txtcarfisisykod.Name = "txtcarfisisykod"
        Me.txtcarfisisykod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions13, New DevExpress.Utils.KeyShortcut(CType((Global.System.Windows.Forms.Keys.LButton Or Global.System.Windows.Forms.Keys.MButton Or Global.System.Windows.Forms.Keys.Back Or Global.System.Windows.Forms.Keys.Alt), Global.System.Windows.Forms.Keys)), SerializableAppearanceObject49, SerializableAppearanceObject50, SerializableAppearanceObject51, SerializableAppearanceObject52, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtcarfisisykod.Size = New System.Drawing.Size(120, 20)
        Me.txtcarfisisykod.TabIndex = 3
        '
        'txtcarfismasmer
        '
        Me.txtcarfismasmer.EnterMoveNextControl = True
        Me.txtcarfismasmer.Location = New System.Drawing.Point(614, 38)
        Me.txtcarfismasmer.Name = "txtcarfismasmer"
        Me.txtcarfismasmer.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions14, New DevExpress.Utils.KeyShortcut(CType((Global.System.Windows.Forms.Keys.LButton Or Global.System.Windows.Forms.Keys.MButton Or Global.System.Windows.Forms.Keys.Back Or Global.System.Windows.Forms.Keys.Alt), Global.System.Windows.Forms.Keys)), SerializableAppearanceObject53, SerializableAppearanceObject54, SerializableAppearanceObject55, SerializableAppearanceObject56, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtcarfismasmer.Properties.MaxLength = 40
        Me.txtcarfismasmer.Size = New System.Drawing.Size(120, 20)
        Me.txtcarfismasmer.TabIndex = 4
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(510, 41)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl20.TabIndex = 9
        Me.LabelControl20.Text = "Masraf Merkezi"
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(510, 17)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl19.TabIndex = 8
        Me.LabelControl19.Text = "İş Yeri Kodu"
        '
        'txtcarfisaciklama3
        '
        Me.txtcarfisaciklama3.EnterMoveNextControl = True
        Me.txtcarfisaciklama3.Location = New System.Drawing.Point(121, 62)
        Me.txtcarfisaciklama3.Name = "txtcarfisaciklama3"
        Me.txtcarfisaciklama3.Properties.MaxLength = 80
        Me.txtcarfisaciklama3.Size = New System.Drawing.Size(350, 20)
        Me.txtcarfisaciklama3.TabIndex = 2
        '
        'txtcarfisaciklama2
        '
        Me.txtcarfisaciklama2.EnterMoveNextControl = True
        Me.txtcarfisaciklama2.Location = New System.Drawing.Point(121, 38)
        Me.txtcarfisaciklama2.Name = "txtcarfisaciklama2"
        Me.txtcarfisaciklama2.Properties.MaxLength = 80
        Me.txtcarfisaciklama2.Size = New System.Drawing.Size(350, 20)
        Me.txtcarfisaciklama2.TabIndex = 1
        '
        'txtcarfisaciklama1
        '
        Me.txtcarfisaciklama1.EnterMoveNextControl = True
        Me.txtcarfisaciklama1.Location = New System.Drawing.Point(121, 14)
        Me.txtcarfisaciklama1.Name = "txtcarfisaciklama1"
        Me.txtcarfisaciklama1.Properties.MaxLength = 80
        Me.txtcarfisaciklama1.Size = New System.Drawing.Size(350, 20)
        Me.txtcarfisaciklama1.TabIndex = 0
        '
        'lblacik3
        '
        Me.lblacik3.Location = New System.Drawing.Point(11, 65)
        Me.lblacik3.Name = "lblacik3"
        Me.lblacik3.Size = New System.Drawing.Size(50, 13)
        Me.lblacik3.TabIndex = 4
        Me.lblacik3.Text = "Açıklama 3"
        '
        'lblacik2
        '
        Me.lblacik2.Location = New System.Drawing.Point(11, 41)
        Me.lblacik2.Name = "lblacik2"
        Me.lblacik2.Size = New System.Drawing.Size(50, 13)
        Me.lblacik2.TabIndex = 3
        Me.lblacik2.Text = "Açıklama 2"
        '
        'lblacik1
        '
        Me.lblacik1.Location = New System.Drawing.Point(11, 17)
        Me.lblacik1.Name = "lblacik1"
        Me.lblacik1.Size = New System.Drawing.Size(50, 13)
        Me.lblacik1.TabIndex = 2
        Me.lblacik1.Text = "Açıklama 1"
        '
        'tabDuzenleme
        '
        Me.tabDuzenleme.Controls.Add(Me.LabelControl5)
        Me.tabDuzenleme.Controls.Add(Me.LabelControl6)
        Me.tabDuzenleme.Controls.Add(Me.LabelControl7)
        Me.tabDuzenleme.Controls.Add(Me.txtcarfisonaykod)
        Me.tabDuzenleme.Controls.Add(Me.txtcarfisonaytar)
        Me.tabDuzenleme.Controls.Add(Me.txtcarfisonaynot)
        Me.tabDuzenleme.Controls.Add(Me.txtcarfiskontkod)
        Me.tabDuzenleme.Controls.Add(Me.txtcarfiskonttar)
        Me.tabDuzenleme.Controls.Add(Me.txtcarfiskontnot)
        Me.tabDuzenleme.Controls.Add(Me.txtcarfishaznot)
        Me.tabDuzenleme.Controls.Add(Me.txtcarfishaztar)
        Me.tabDuzenleme.Controls.Add(Me.txtcarfishazkod)
        Me.tabDuzenleme.Controls.Add(Me.LabelControl23)
        Me.tabDuzenleme.Controls.Add(Me.LabelControl22)
        Me.tabDuzenleme.Controls.Add(Me.LabelControl21)
        Me.tabDuzenleme.ImageOptions.Image = CType(resources.GetObject("tabDuzenleme.ImageOptions.Image"), System.Drawing.Image)
        Me.tabDuzenleme.Name = "tabDuzenleme"
        Me.tabDuzenleme.Size = New System.Drawing.Size(1428, 116)
        Me.tabDuzenleme.Text = "Düzenleme Bilgileri"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(496, 9)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl5.TabIndex = 21
        Me.LabelControl5.Text = "Açıklama"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(275, 7)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl6.TabIndex = 20
        Me.LabelControl6.Text = "Tarih"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(132, 7)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl7.TabIndex = 19
        Me.LabelControl7.Text = "Kod"
        '
        'txtcarfisonaykod
        '
        Me.txtcarfisonaykod.EnterMoveNextControl = True
        Me.txtcarfisonaykod.Location = New System.Drawing.Point(81, 80)
        Me.txtcarfisonaykod.Name = "txtcarfisonaykod"
        Me.txtcarfisonaykod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions15, New DevExpress.Utils.KeyShortcut(CType((Global.System.Windows.Forms.Keys.LButton Or Global.System.Windows.Forms.Keys.MButton Or Global.System.Windows.Forms.Keys.Back Or Global.System.Windows.Forms.Keys.Alt), Global.System.Windows.Forms.Keys)), SerializableAppearanceObject57, SerializableAppearanceObject58, SerializableAppearanceObject59, SerializableAppearanceObject60, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtcarfisonaykod.Properties.MaxLength = 40
        Me.txtcarfisonaykod.Size = New System.Drawing.Size(120, 20)
        Me.txtcarfisonaykod.TabIndex = 6
        Me.txtcarfisonaykod.Tag = "3"
        '
        'txtcarfisonaytar
        '
        Me.txtcarfisonaytar.EditValue = Nothing
        Me.txtcarfisonaytar.EnterMoveNextControl = True
        Me.txtcarfisonaytar.Location = New System.Drawing.Point(207, 80)
        Me.txtcarfisonaytar.Name = "txtcarfisonaytar"
        Me.txtcarfisonaytar.Properties.AutoHeight = False
        EditorButtonImageOptions16.Image = CType(resources.GetObject("EditorButtonImageOptions17.Image"), System.Drawing.Image)
        Me.txtcarfisonaytar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions16, New DevExpress.Utils.KeyShortcut(Global.System.Windows.Forms.Keys.None), SerializableAppearanceObject61, SerializableAppearanceObject62, SerializableAppearanceObject63, SerializableAppearanceObject64, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtcarfisonaytar.Properties.CalendarTimeEditing = DevExpress.Utils.DefaultBoolean.[False]
        Me.txtcarfisonaytar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtcarfisonaytar.Properties.CalendarTimeProperties.DisplayFormat.FormatString = "d"
        Me.txtcarfisonaytar.Properties.CalendarTimeProperties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtcarfisonaytar.Properties.CalendarTimeProperties.EditFormat.FormatString = "d"
        Me.txtcarfisonaytar.Properties.CalendarTimeProperties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtcarfisonaytar.Properties.CalendarTimeProperties.UseMaskAsDisplayFormat = True
        Me.txtcarfisonaytar.Properties.MaskSettings.Set("mask", "dd.MM.yyyy")
        Me.txtcarfisonaytar.Properties.UseMaskAsDisplayFormat = True
        Me.txtcarfisonaytar.Size = New System.Drawing.Size(160, 20)
        Me.txtcarfisonaytar.TabIndex = 7
        '
        'txtcarfisonaynot
        '
        Me.txtcarfisonaynot.EnterMoveNextControl = True
        Me.txtcarfisonaynot.Location = New System.Drawing.Point(373, 80)
        Me.txtcarfisonaynot.Name = "txtcarfisonaynot"
        Me.txtcarfisonaynot.Properties.MaxLength = 80
        Me.txtcarfisonaynot.Size = New System.Drawing.Size(287, 20)
        Me.txtcarfisonaynot.TabIndex = 8
        '
        'txtcarfiskontkod
        '
        Me.txtcarfiskontkod.EnterMoveNextControl = True
        Me.txtcarfiskontkod.Location = New System.Drawing.Point(81, 54)
        Me.txtcarfiskontkod.Name = "txtcarfiskontkod"
        Me.txtcarfiskontkod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions17, New DevExpress.Utils.KeyShortcut(CType((Global.System.Windows.Forms.Keys.LButton Or Global.System.Windows.Forms.Keys.MButton Or Global.System.Windows.Forms.Keys.Back Or Global.System.Windows.Forms.Keys.Alt), Global.System.Windows.Forms.Keys)), SerializableAppearanceObject65, SerializableAppearanceObject66, SerializableAppearanceObject67, SerializableAppearanceObject68, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtcarfiskontkod.Properties.MaxLength = 40
        Me.txtcarfiskontkod.Size = New System.Drawing.Size(120, 20)
        Me.txtcarfiskontkod.TabIndex = 3
        Me.txtcarfiskontkod.Tag = "2"
        '
        'txtcarfiskonttar
        '
        Me.txtcarfiskonttar.EditValue = Nothing
        Me.txtcarfiskonttar.EnterMoveNextControl = True
        Me.txtcarfiskonttar.Location = New System.Drawing.Point(207, 54)
        Me.txtcarfiskonttar.Name = "txtcarfiskonttar"
        Me.txtcarfiskonttar.Properties.AutoHeight = False
        EditorButtonImageOptions18.Image = CType(resources.GetObject("EditorButtonImageOptions19.Image"), System.Drawing.Image)
        Me.txtcarfiskonttar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions18, New DevExpress.Utils.KeyShortcut(Global.System.Windows.Forms.Keys.None), SerializableAppearanceObject69, SerializableAppearanceObject70, SerializableAppearanceObject71, SerializableAppearanceObject72, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtcarfiskonttar.Properties.CalendarTimeEditing = DevExpress.Utils.DefaultBoolean.[False]
        Me.txtcarfiskonttar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtcarfiskonttar.Properties.CalendarTimeProperties.DisplayFormat.FormatString = "d"
        Me.txtcarfiskonttar.Properties.CalendarTimeProperties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtcarfiskonttar.Properties.CalendarTimeProperties.EditFormat.FormatString = "d"
        Me.txtcarfiskonttar.Properties.CalendarTimeProperties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtcarfiskonttar.Properties.CalendarTimeProperties.UseMaskAsDisplayFormat = True
        Me.txtcarfiskonttar.Properties.CalendarView = DevExpress.XtraEditors.Repository.CalendarView.Vista
        Me.txtcarfiskonttar.Properties.MaskSettings.Set("mask", "dd.MM.yyyy")
        Me.txtcarfiskonttar.Properties.UseMaskAsDisplayFormat = True
        Me.txtcarfiskonttar.Properties.VistaDisplayMode = DevExpress.Utils.DefaultBoolean.[False]
        Me.txtcarfiskonttar.Size = New System.Drawing.Size(160, 20)
        Me.txtcarfiskonttar.TabIndex = 4
        '
        'txtcarfiskontnot
        '
        Me.txtcarfiskontnot.EnterMoveNextControl = True
        Me.txtcarfiskontnot.Location = New System.Drawing.Point(373, 54)
        Me.txtcarfiskontnot.Name = "txtcarfiskontnot"
        Me.txtcarfiskontnot.Properties.MaxLength = 80
        Me.txtcarfiskontnot.Size = New System.Drawing.Size(287, 20)
        Me.txtcarfiskontnot.TabIndex = 5
        '
        'txtcarfishaznot
        '
        Me.txtcarfishaznot.EnterMoveNextControl = True
        Me.txtcarfishaznot.Location = New System.Drawing.Point(373, 28)
        Me.txtcarfishaznot.Name = "txtcarfishaznot"
        Me.txtcarfishaznot.Properties.MaxLength = 80
        Me.txtcarfishaznot.Size = New System.Drawing.Size(287, 20)
        Me.txtcarfishaznot.TabIndex = 2
        '
        'txtcarfishaztar
        '
        Me.txtcarfishaztar.EditValue = Nothing
        Me.txtcarfishaztar.EnterMoveNextControl = True
        Me.txtcarfishaztar.Location = New System.Drawing.Point(207, 28)
        Me.txtcarfishaztar.Name = "txtcarfishaztar"
        Me.txtcarfishaztar.Properties.AutoHeight = False
        EditorButtonImageOptions19.Image = CType(resources.GetObject("EditorButtonImageOptions20.Image"), System.Drawing.Image)
        Me.txtcarfishaztar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions19, New DevExpress.Utils.KeyShortcut(Global.System.Windows.Forms.Keys.None), SerializableAppearanceObject73, SerializableAppearanceObject74, SerializableAppearanceObject75, SerializableAppearanceObject76, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtcarfishaztar.Properties.CalendarTimeEditing = DevExpress.Utils.DefaultBoolean.[False]
        Me.txtcarfishaztar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtcarfishaztar.Properties.CalendarTimeProperties.DisplayFormat.FormatString = "d"
        Me.txtcarfishaztar.Properties.CalendarTimeProperties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtcarfishaztar.Properties.CalendarTimeProperties.EditFormat.FormatString = "d"
        Me.txtcarfishaztar.Properties.CalendarTimeProperties.EditFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.txtcarfishaztar.Properties.CalendarTimeProperties.UseMaskAsDisplayFormat = True
        Me.txtcarfishaztar.Properties.MaskSettings.Set("mask", "dd.MM.yyyy")
        Me.txtcarfishaztar.Properties.UseMaskAsDisplayFormat = True
        Me.txtcarfishaztar.Size = New System.Drawing.Size(160, 20)
        Me.txtcarfishaztar.TabIndex = 1
        '
        'txtcarfishazkod
        '
        Me.txtcarfishazkod.EnterMoveNextControl = True
        Me.txtcarfishazkod.Location = New System.Drawing.Point(81, 28)
        Me.txtcarfishazkod.Name = "txtcarfishazkod"
        Me.txtcarfishazkod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions20, New DevExpress.Utils.KeyShortcut(CType((Global.System.Windows.Forms.Keys.LButton Or Global.System.Windows.Forms.Keys.MButton Or Global.System.Windows.Forms.Keys.Back Or Global.System.Windows.Forms.Keys.Alt), Global.System.Windows.Forms.Keys)), SerializableAppearanceObject77, SerializableAppearanceObject78, SerializableAppearanceObject79, SerializableAppearanceObject80, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtcarfishazkod.Properties.MaxLength = 40
        Me.txtcarfishazkod.Size = New System.Drawing.Size(120, 20)
        Me.txtcarfishazkod.TabIndex = 0
        Me.txtcarfishazkod.Tag = "1"
        '
        'LabelControl23
        '
        Me.LabelControl23.Location = New System.Drawing.Point(11, 83)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl23.TabIndex = 5
        Me.LabelControl23.Text = "Onaylayan"
        '
        'LabelControl22
        '
        Me.LabelControl22.Location = New System.Drawing.Point(11, 57)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl22.TabIndex = 4
        Me.LabelControl22.Text = "Kontrol Eden"
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(11, 31)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl21.TabIndex = 3
        Me.LabelControl21.Text = "Hazırlayan"
        '
        'tabDovizDegerleri
        '
        Me.tabDovizDegerleri.Controls.Add(Me.txtcarfisdovkur)
        Me.tabDovizDegerleri.Controls.Add(Me.txtcarfiskartdovtop)
        Me.tabDovizDegerleri.Controls.Add(Me.LabelControl28)
        Me.tabDovizDegerleri.Controls.Add(Me.LabelControl27)
        Me.tabDovizDegerleri.Controls.Add(Me.txtcarfisdovtar)
        Me.tabDovizDegerleri.Controls.Add(Me.txtcarfisdovkod)
        Me.tabDovizDegerleri.Controls.Add(Me.txtcarfisdovtur)
        Me.tabDovizDegerleri.Controls.Add(Me.LabelControl26)
        Me.tabDovizDegerleri.Controls.Add(Me.LabelControl25)
        Me.tabDovizDegerleri.Controls.Add(Me.LabelControl24)
        Me.tabDovizDegerleri.ImageOptions.Image = CType(resources.GetObject("tabDovizDegerleri.ImageOptions.Image"), System.Drawing.Image)
        Me.tabDovizDegerleri.Name = "tabDovizDegerleri"
        Me.tabDovizDegerleri.Size = New System.Drawing.Size(1428, 116)
        Me.tabDovizDegerleri.Text = "Döviz Bilgileri"
        '
        'txtcarfisdovkur
        '
        Me.txtcarfisdovkur.Location = New System.Drawing.Point(347, 14)
        Me.txtcarfisdovkur.MenuManager = Me.BarManager1
        Me.txtcarfisdovkur.Name = "txtcarfisdovkur"
        Me.txtcarfisdovkur.Properties.Appearance.Options.UseTextOptions = True
        Me.txtcarfisdovkur.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtcarfisdovkur.Properties.AutoHeight = False
        EditorButtonImageOptions22.Image = Global.DortaNex.My.Resources.Resources.apply_16x162
        Me.txtcarfisdovkur.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions21, New DevExpress.Utils.KeyShortcut(CType((Global.System.Windows.Forms.Keys.LButton Or Global.System.Windows.Forms.Keys.MButton Or Global.System.Windows.Forms.Keys.Back Or Global.System.Windows.Forms.Keys.Alt), Global.System.Windows.Forms.Keys)), SerializableAppearanceObject81, SerializableAppearanceObject82, SerializableAppearanceObject83, SerializableAppearanceObject84, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions22, New DevExpress.Utils.KeyShortcut(CType((Global.System.Windows.Forms.Keys.LButton Or Global.System.Windows.Forms.Keys.MButton Or Global.System.Windows.Forms.Keys.Back Or Global.System.Windows.Forms.Keys.Shift Or Global.System.Windows.Forms.Keys.Alt), Global.System.Windows.Forms.Keys)), SerializableAppearanceObject85, SerializableAppearanceObject86, SerializableAppearanceObject87, SerializableAppearanceObject88, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtcarfisdovkur.Properties.DisplayFormat.FormatString = "n5"
        Me.txtcarfisdovkur.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtcarfisdovkur.Properties.EditFormat.FormatString = "n5"
        Me.txtcarfisdovkur.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtcarfisdovkur.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtcarfisdovkur.Properties.MaskSettings.Set("MaskManagerSignature", "allowNull=False")
        Me.txtcarfisdovkur.Properties.MaskSettings.Set("mask", "n5")
        Me.txtcarfisdovkur.Properties.NullText = "0,00000"
        Me.txtcarfisdovkur.Size = New System.Drawing.Size(140, 20)
        Me.txtcarfisdovkur.TabIndex = 3
        '
        'txtcarfiskartdovtop
        '
        Me.txtcarfiskartdovtop.EditValue = "0,00000"
        Me.txtcarfiskartdovtop.EnterMoveNextControl = True
        Me.txtcarfiskartdovtop.Location = New System.Drawing.Point(347, 38)
        Me.txtcarfiskartdovtop.Name = "txtcarfiskartdovtop"
        Me.txtcarfiskartdovtop.Properties.DisplayFormat.FormatString = "n2"
        Me.txtcarfiskartdovtop.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtcarfiskartdovtop.Properties.EditFormat.FormatString = "n2"
        Me.txtcarfiskartdovtop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtcarfiskartdovtop.Properties.MaskSettings.Set("MaskManagerType", GetType(DevExpress.Data.Mask.NumericMaskManager))
        Me.txtcarfiskartdovtop.Properties.MaskSettings.Set("mask", "n5")
        Me.txtcarfiskartdovtop.Properties.UseMaskAsDisplayFormat = True
        Me.txtcarfiskartdovtop.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtcarfiskartdovtop.Size = New System.Drawing.Size(140, 20)
        Me.txtcarfiskartdovtop.TabIndex = 4
        '
        'LabelControl28
        '
        Me.LabelControl28.Location = New System.Drawing.Point(269, 41)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl28.TabIndex = 11
        Me.LabelControl28.Text = "Döviz Tutarı"
        '
        'LabelControl27
        '
        Me.LabelControl27.Location = New System.Drawing.Point(269, 17)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl27.TabIndex = 10
        Me.LabelControl27.Text = "Döviz Kuru"
        '
        'txtcarfisdovtar
        '
        Me.txtcarfisdovtar.EditValue = Nothing
        Me.txtcarfisdovtar.EnterMoveNextControl = True
        Me.txtcarfisdovtar.Location = New System.Drawing.Point(92, 14)
        Me.txtcarfisdovtar.Name = "txtcarfisdovtar"
        Me.txtcarfisdovtar.Properties.AutoHeight = False
        EditorButtonImageOptions23.Image = CType(resources.GetObject("EditorButtonImageOptions24.Image"), System.Drawing.Image)
        Me.txtcarfisdovtar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions23, New DevExpress.Utils.KeyShortcut(Global.System.Windows.Forms.Keys.None), SerializableAppearanceObject89, SerializableAppearanceObject90, SerializableAppearanceObject91, SerializableAppearanceObject92, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtcarfisdovtar.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtcarfisdovtar.Size = New System.Drawing.Size(140, 20)
        Me.txtcarfisdovtar.TabIndex = 0
        '
        'txtcarfisdovkod
        '
        Me.txtcarfisdovkod.EnterMoveNextControl = True
        Me.txtcarfisdovkod.Location = New System.Drawing.Point(92, 38)
        Me.txtcarfisdovkod.Name = "txtcarfisdovkod"
        Me.txtcarfisdovkod.Properties.AutoHeight = False
        EditorButtonImageOptions24.Image = CType(resources.GetObject("EditorButtonImageOptions25.Image"), System.Drawing.Image)
        EditorButtonImageOptions25.Image = Global.DortaNex.My.Resources.Resources.apply_16x16
        Me.txtcarfisdovkod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions24, New DevExpress.Utils.KeyShortcut(CType((Global.System.Windows.Forms.Keys.LButton Or Global.System.Windows.Forms.Keys.MButton Or Global.System.Windows.Forms.Keys.Back Or Global.System.Windows.Forms.Keys.Alt), Global.System.Windows.Forms.Keys)), SerializableAppearanceObject93, SerializableAppearanceObject94, SerializableAppearanceObject95, SerializableAppearanceObject96, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions25, New DevExpress.Utils.KeyShortcut(CType((Global.System.Windows.Forms.Keys.LButton Or Global.System.Windows.Forms.Keys.MButton Or Global.System.Windows.Forms.Keys.Back Or Global.System.Windows.Forms.Keys.Shift Or Global.System.Windows.Forms.Keys.Alt), Global.System.Windows.Forms.Keys)), SerializableAppearanceObject97, SerializableAppearanceObject98, SerializableAppearanceObject99, SerializableAppearanceObject100, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtcarfisdovkod.Properties.MaxLength = 40
        Me.txtcarfisdovkod.Size = New System.Drawing.Size(140, 20)
        Me.txtcarfisdovkod.TabIndex = 1
        '
        'txtcarfisdovtur
        '
        Me.txtcarfisdovtur.EnterMoveNextControl = True
        Me.txtcarfisdovtur.Location = New System.Drawing.Point(92, 62)
        Me.txtcarfisdovtur.Name = "txtcarfisdovtur"
        Me.txtcarfisdovtur.Properties.AutoHeight = False
        EditorButtonImageOptions27.Image = Global.DortaNex.My.Resources.Resources.apply_16x161
        Me.txtcarfisdovtur.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions26, New DevExpress.Utils.KeyShortcut(CType((Global.System.Windows.Forms.Keys.LButton Or Global.System.Windows.Forms.Keys.MButton Or Global.System.Windows.Forms.Keys.Back Or Global.System.Windows.Forms.Keys.Alt), Global.System.Windows.Forms.Keys)), SerializableAppearanceObject101, SerializableAppearanceObject102, SerializableAppearanceObject103, SerializableAppearanceObject104, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions27, New DevExpress.Utils.KeyShortcut(CType((Global.System.Windows.Forms.Keys.LButton Or Global.System.Windows.Forms.Keys.MButton Or Global.System.Windows.Forms.Keys.Back Or Global.System.Windows.Forms.Keys.Shift Or Global.System.Windows.Forms.Keys.Alt), Global.System.Windows.Forms.Keys)), SerializableAppearanceObject105, SerializableAppearanceObject106, SerializableAppearanceObject107, SerializableAppearanceObject108, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtcarfisdovtur.Properties.MaxLength = 40
        Me.txtcarfisdovtur.Size = New System.Drawing.Size(140, 20)
        Me.txtcarfisdovtur.TabIndex = 2
        '
        'LabelControl26
        '
        Me.LabelControl26.Location = New System.Drawing.Point(11, 65)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl26.TabIndex = 6
        Me.LabelControl26.Text = "Döviz Türü"
        '
        'LabelControl25
        '
        Me.LabelControl25.Location = New System.Drawing.Point(11, 41)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl25.TabIndex = 5
        Me.LabelControl25.Text = "Döviz Kodu"
        '
        'LabelControl24
        '
        Me.LabelControl24.Location = New System.Drawing.Point(11, 17)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl24.TabIndex = 4
        Me.LabelControl24.Text = "Döviz Tarihi"
        '
        'tabBaglanti
        '
        Me.tabBaglanti.Controls.Add(Me.txtcarfiskarrefno)
        Me.tabBaglanti.Controls.Add(Me.txtcarfisrefno)
        Me.tabBaglanti.Controls.Add(Me.txtCarFisTipi)
        Me.tabBaglanti.Controls.Add(Me.LabelControl38)
        Me.tabBaglanti.Controls.Add(Me.txtcarfissevno)
        Me.tabBaglanti.Controls.Add(Me.txtcarfistrntar)
        Me.tabBaglanti.Controls.Add(Me.txtcarfistrnrefno)
        Me.tabBaglanti.Controls.Add(Me.txtcarfistrntipi)
        Me.tabBaglanti.Controls.Add(Me.LabelControl35)
        Me.tabBaglanti.Controls.Add(Me.LabelControl34)
        Me.tabBaglanti.Controls.Add(Me.LabelControl33)
        Me.tabBaglanti.Controls.Add(Me.txtcarfiskaynak)
        Me.tabBaglanti.Controls.Add(Me.LabelControl32)
        Me.tabBaglanti.Controls.Add(Me.lblKarsiRefTxt)
        Me.tabBaglanti.Controls.Add(Me.LabelControl30)
        Me.tabBaglanti.Controls.Add(Me.LabelControl29)
        Me.tabBaglanti.Controls.Add(Me.txtcarfismuhrefno)
        Me.tabBaglanti.ImageOptions.Image = CType(resources.GetObject("tabBaglanti.ImageOptions.Image"), System.Drawing.Image)
        Me.tabBaglanti.Name = "tabBaglanti"
        Me.tabBaglanti.Size = New System.Drawing.Size(1428, 116)
        Me.tabBaglanti.Text = "Bağlantı Bilgileri"
        '
        'txtcarfiskarrefno
        '
        Me.txtcarfiskarrefno.EnterMoveNextControl = True
        Me.txtcarfiskarrefno.Location = New System.Drawing.Point(107, 62)
        Me.txtcarfiskarrefno.Name = "txtcarfiskarrefno"
        Me.txtcarfiskarrefno.Properties.Appearance.Options.UseTextOptions = True
        Me.txtcarfiskarrefno.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtcarfiskarrefno.Properties.AutoHeight = False
        EditorButtonImageOptions28.Image = CType(resources.GetObject("EditorButtonImageOptions29.Image"), System.Drawing.Image)
        EditorButtonImageOptions29.Image = CType(resources.GetObject("EditorButtonImageOptions30.Image"), System.Drawing.Image)
        Me.txtcarfiskarrefno.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions28, New DevExpress.Utils.KeyShortcut(CType((Global.System.Windows.Forms.Keys.LButton Or Global.System.Windows.Forms.Keys.MButton Or Global.System.Windows.Forms.Keys.Back Or Global.System.Windows.Forms.Keys.Alt), Global.System.Windows.Forms.Keys)), SerializableAppearanceObject109, SerializableAppearanceObject110, SerializableAppearanceObject111, SerializableAppearanceObject112, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions29, New DevExpress.Utils.KeyShortcut(Global.System.Windows.Forms.Keys.None), SerializableAppearanceObject113, SerializableAppearanceObject114, SerializableAppearanceObject115, SerializableAppearanceObject116, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtcarfiskarrefno.Properties.ReadOnly = True
        Me.txtcarfiskarrefno.Size = New System.Drawing.Size(129, 20)
        Me.txtcarfiskarrefno.TabIndex = 2
        '
        'txtcarfisrefno
        '
        Me.txtcarfisrefno.EnterMoveNextControl = True
        Me.txtcarfisrefno.Location = New System.Drawing.Point(107, 38)
        Me.txtcarfisrefno.Name = "txtcarfisrefno"
        Me.txtcarfisrefno.Properties.Appearance.Options.UseTextOptions = True
        Me.txtcarfisrefno.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtcarfisrefno.Properties.ReadOnly = True
        Me.txtcarfisrefno.Size = New System.Drawing.Size(129, 20)
        Me.txtcarfisrefno.TabIndex = 1
        '
        'txtCarFisTipi
        '
        Me.txtCarFisTipi.EnterMoveNextControl = True
        Me.txtCarFisTipi.Location = New System.Drawing.Point(592, 14)
        Me.txtCarFisTipi.Name = "txtCarFisTipi"
        Me.txtCarFisTipi.Properties.Appearance.Options.UseTextOptions = True
        Me.txtCarFisTipi.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtCarFisTipi.Properties.ReadOnly = True
        Me.txtCarFisTipi.Size = New System.Drawing.Size(119, 20)
        Me.txtCarFisTipi.TabIndex = 8
        '
        'LabelControl38
        '
        Me.LabelControl38.Location = New System.Drawing.Point(554, 17)
        Me.LabelControl38.Name = "LabelControl38"
        Me.LabelControl38.Size = New System.Drawing.Size(32, 13)
        Me.LabelControl38.TabIndex = 36
        Me.LabelControl38.Text = "Fiş Tipi"
        '
        'txtcarfissevno
        '
        Me.txtcarfissevno.EnterMoveNextControl = True
        Me.txtcarfissevno.Location = New System.Drawing.Point(386, 14)
        Me.txtcarfissevno.Name = "txtcarfissevno"
        Me.txtcarfissevno.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtcarfissevno.Properties.ReadOnly = True
        Me.txtcarfissevno.Size = New System.Drawing.Size(116, 20)
        Me.txtcarfissevno.TabIndex = 4
        '
        'txtcarfistrntar
        '
        Me.txtcarfistrntar.EnterMoveNextControl = True
        Me.txtcarfistrntar.Location = New System.Drawing.Point(386, 38)
        Me.txtcarfistrntar.Name = "txtcarfistrntar"
        Me.txtcarfistrntar.Properties.ReadOnly = True
        Me.txtcarfistrntar.Size = New System.Drawing.Size(116, 20)
        Me.txtcarfistrntar.TabIndex = 5
        '
        'txtcarfistrnrefno
        '
        Me.txtcarfistrnrefno.EnterMoveNextControl = True
        Me.txtcarfistrnrefno.Location = New System.Drawing.Point(386, 62)
        Me.txtcarfistrnrefno.Name = "txtcarfistrnrefno"
        Me.txtcarfistrnrefno.Properties.Appearance.Options.UseTextOptions = True
        Me.txtcarfistrnrefno.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtcarfistrnrefno.Properties.ReadOnly = True
        Me.txtcarfistrnrefno.Size = New System.Drawing.Size(116, 20)
        Me.txtcarfistrnrefno.TabIndex = 6
        '
        'txtcarfistrntipi
        '
        Me.txtcarfistrntipi.EnterMoveNextControl = True
        Me.txtcarfistrntipi.Location = New System.Drawing.Point(284, 86)
        Me.txtcarfistrntipi.Name = "txtcarfistrntipi"
        Me.txtcarfistrntipi.Properties.Caption = "Transfer Edildi mi ?"
        Me.txtcarfistrntipi.Properties.GlyphAlignment = DevExpress.Utils.HorzAlignment.[Far]
        Me.txtcarfistrntipi.Properties.ReadOnly = True
        Me.txtcarfistrntipi.Size = New System.Drawing.Size(216, 20)
        Me.txtcarfistrntipi.TabIndex = 7
        '
        'LabelControl35
        '
        Me.LabelControl35.Location = New System.Drawing.Point(286, 65)
        Me.LabelControl35.Name = "LabelControl35"
        Me.LabelControl35.Size = New System.Drawing.Size(81, 13)
        Me.LabelControl35.TabIndex = 16
        Me.LabelControl35.Text = "Transfer Ref. No"
        '
        'LabelControl34
        '
        Me.LabelControl34.Location = New System.Drawing.Point(286, 41)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl34.TabIndex = 15
        Me.LabelControl34.Text = "Transfer Tarihi"
        '
        'LabelControl33
        '
        Me.LabelControl33.Location = New System.Drawing.Point(286, 17)
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl33.TabIndex = 13
        Me.LabelControl33.Text = "Seviye No"
        '
        'txtcarfiskaynak
        '
        Me.txtcarfiskaynak.Location = New System.Drawing.Point(107, 14)
        Me.txtcarfiskaynak.Name = "txtcarfiskaynak"
        Me.txtcarfiskaynak.Properties.Appearance.Options.UseTextOptions = True
        Me.txtcarfiskaynak.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.txtcarfiskaynak.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtcarfiskaynak.Properties.NullText = ""
        Me.txtcarfiskaynak.Properties.ReadOnly = True
        Me.txtcarfiskaynak.Size = New System.Drawing.Size(129, 20)
        Me.txtcarfiskaynak.TabIndex = 0
        '
        'LabelControl32
        '
        Me.LabelControl32.Location = New System.Drawing.Point(11, 89)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl32.TabIndex = 8
        Me.LabelControl32.Text = "Muh. Fiş Ref. No"
        '
        'lblKarsiRefTxt
        '
        Me.lblKarsiRefTxt.Location = New System.Drawing.Point(11, 65)
        Me.lblKarsiRefTxt.Name = "lblKarsiRefTxt"
        Me.lblKarsiRefTxt.Size = New System.Drawing.Size(79, 13)
        Me.lblKarsiRefTxt.TabIndex = 7
        Me.lblKarsiRefTxt.Text = "Karşı Fiş Ref. No"
        '
        'LabelControl30
        '
        Me.LabelControl30.Location = New System.Drawing.Point(11, 41)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(53, 13)
        Me.LabelControl30.TabIndex = 6
        Me.LabelControl30.Text = "Fiş Ref. No"
        '
        'LabelControl29
        '
        Me.LabelControl29.Location = New System.Drawing.Point(11, 17)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl29.TabIndex = 5
        Me.LabelControl29.Text = "Kaynak Prog"
        '
        'txtcarfismuhrefno
        '
        Me.txtcarfismuhrefno.Location = New System.Drawing.Point(107, 86)
        Me.txtcarfismuhrefno.Name = "txtcarfismuhrefno"
        Me.txtcarfismuhrefno.Properties.Appearance.Options.UseTextOptions = True
        Me.txtcarfismuhrefno.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        EditorButtonImageOptions30.Image = Global.DortaNex.My.Resources.Resources.boreport2_16x16
        Me.txtcarfismuhrefno.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions30, New DevExpress.Utils.KeyShortcut(Global.System.Windows.Forms.Keys.None), SerializableAppearanceObject117, SerializableAppearanceObject118, SerializableAppearanceObject119, SerializableAppearanceObject120, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.txtcarfismuhrefno.Properties.ReadOnly = True
        Me.txtcarfismuhrefno.Size = New System.Drawing.Size(129, 20)
        Me.txtcarfismuhrefno.TabIndex = 3
        '
        'BarManager2
        '
        Me.BarManager2.AllowCustomization = False
        Me.BarManager2.AllowQuickCustomization = False
        Me.BarManager2.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar3})
        Me.BarManager2.DockControls.Add(Me.BarDockControl1)
        Me.BarManager2.DockControls.Add(Me.BarDockControl2)
        Me.BarManager2.DockControls.Add(Me.BarDockControl3)
        Me.BarManager2.DockControls.Add(Me.BarDockControl4)
        Me.BarManager2.Form = Me
        Me.BarManager2.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnSatirEkle, Me.btnSatirSil, Me.btnOtoGenislik, Me.btnYapistir, Me.btnKolonSecimi, Me.btnDisaVer})
        Me.BarManager2.MaxItemId = 7
        '
        'Bar3
        '
        Me.Bar3.BarName = "Tools"
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Standalone
        Me.Bar3.FloatLocation = New System.Drawing.Point(295, 313)
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnSatirEkle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSatirSil), New DevExpress.XtraBars.LinkPersistInfo(Me.btnOtoGenislik, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnYukari, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnAsagi), New DevExpress.XtraBars.LinkPersistInfo(Me.btnKopyala, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnYapistir), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDisardanAl, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDisaVer), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnKolonSecimi, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.Standard)})
        Me.Bar3.Offset = 3
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawBorder = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.StandaloneBarDockControl = Me.StandaloneBarDockControl1
        Me.Bar3.Text = "Tools"
        '
        'btnSatirEkle
        '
        Me.btnSatirEkle.Caption = "Satır Ekle"
        Me.btnSatirEkle.Id = 0
        Me.btnSatirEkle.ImageOptions.Image = CType(resources.GetObject("btnSatirEkle.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSatirEkle.ImageOptions.LargeImage = CType(resources.GetObject("btnSatirEkle.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnSatirEkle.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((Global.System.Windows.Forms.Keys.Control Or Global.System.Windows.Forms.Keys.Insert), Global.System.Windows.Forms.Keys))
        Me.btnSatirEkle.Name = "btnSatirEkle"
        '
        'btnSatirSil
        '
        Me.btnSatirSil.Caption = "Satır Sil"
        Me.btnSatirSil.Id = 1
        Me.btnSatirSil.ImageOptions.Image = CType(resources.GetObject("btnSatirSil.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSatirSil.ImageOptions.LargeImage = CType(resources.GetObject("btnSatirSil.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnSatirSil.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((Global.System.Windows.Forms.Keys.Control Or Global.System.Windows.Forms.Keys.Delete), Global.System.Windows.Forms.Keys))
        Me.btnSatirSil.Name = "btnSatirSil"
        '
        'btnOtoGenislik
        '
        Me.btnOtoGenislik.Caption = "Otomatik Genişlik"
        Me.btnOtoGenislik.Id = 2
        Me.btnOtoGenislik.ImageOptions.Image = CType(resources.GetObject("btnOtoGenislik.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOtoGenislik.ImageOptions.LargeImage = CType(resources.GetObject("btnOtoGenislik.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnOtoGenislik.ItemShortcut = New DevExpress.XtraBars.BarShortcut(CType((Global.System.Windows.Forms.Keys.Control Or Global.System.Windows.Forms.Keys.Shift Or Global.System.Windows.Forms.Keys.D), Global.System.Windows.Forms.Keys))
        Me.btnOtoGenislik.Name = "btnOtoGenislik"
        '
        'btnYapistir
        '
        Me.btnYapistir.Caption = "Yapıştır"
        Me.btnYapistir.Id = 4
        Me.btnYapistir.ImageOptions.Image = CType(resources.GetObject("btnYapistir.ImageOptions.Image"), System.Drawing.Image)
        Me.btnYapistir.ImageOptions.LargeImage = CType(resources.GetObject("btnYapistir.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnYapistir.Name = "btnYapistir"
        '
        'btnDisaVer
        '
        Me.btnDisaVer.Caption = "Dışa Ver"
        Me.btnDisaVer.Id = 6
        Me.btnDisaVer.ImageOptions.Image = CType(resources.GetObject("btnDisaVer.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDisaVer.ImageOptions.LargeImage = CType(resources.GetObject("btnDisaVer.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnDisaVer.Name = "btnDisaVer"
        '
        'btnKolonSecimi
        '
        Me.btnKolonSecimi.Caption = "Kolon Seçimi"
        Me.btnKolonSecimi.Id = 5
        Me.btnKolonSecimi.ImageOptions.Image = CType(resources.GetObject("btnKolonSecimi.ImageOptions.Image"), System.Drawing.Image)
        Me.btnKolonSecimi.ImageOptions.LargeImage = CType(resources.GetObject("btnKolonSecimi.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.btnKolonSecimi.Name = "btnKolonSecimi"
        '
        'BarDockControl1
        '
        Me.BarDockControl1.CausesValidation = False
        Me.BarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControl1.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl1.Manager = Me.BarManager2
        Me.BarDockControl1.Size = New System.Drawing.Size(1430, 0)
        '
        'BarDockControl2
        '
        Me.BarDockControl2.CausesValidation = False
        Me.BarDockControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockControl2.Location = New System.Drawing.Point(0, 720)
        Me.BarDockControl2.Manager = Me.BarManager2
        Me.BarDockControl2.Size = New System.Drawing.Size(1430, 0)
        '
        'BarDockControl3
        '
        Me.BarDockControl3.CausesValidation = False
        Me.BarDockControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockControl3.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl3.Manager = Me.BarManager2
        Me.BarDockControl3.Size = New System.Drawing.Size(0, 720)
        '
        'BarDockControl4
        '
        Me.BarDockControl4.CausesValidation = False
        Me.BarDockControl4.Dock = System.Windows.Forms.DockStyle.Right
        Me.BarDockControl4.Location = New System.Drawing.Point(1430, 0)
        Me.BarDockControl4.Manager = Me.BarManager2
        Me.BarDockControl4.Size = New System.Drawing.Size(0, 720)
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(2, 54)
        Me.GridControl1.MainView = Me.GridViewCariFisKalem
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCheckEdit1, Me.RepositoryItemCalcEdit1})
        Me.GridControl1.Size = New System.Drawing.Size(1426, 312)
        Me.GridControl1.TabIndex = 0
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewCariFisKalem})
        '
        'GridViewCariFisKalem
        '
        Me.GridViewCariFisKalem.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colCARHARCARKOD, Me.colCARHARCARUNVAN, Me.colCARHARCARKARSIKOD, Me.colCARHARCARKARSIUNVAN, Me.colCARHARISTIPNO, Me.colCARHARISTIPKOD, Me.colCARHAREVRAKNO, Me.colCARHARACIKLAMA, Me.colCARHARTUTAR, Me.colCARHARDOVKOD, Me.colCARHARDOVTUR, Me.colCARHARDOVTUTAR, Me.colCARHARVADETAR, Me.colCARHARVALORTAR, Me.colCARHAROZKOD, Me.colCARHARCSKENDI, Me.colCARHARODENDI, Me.colCARHARACIKLAMA1, Me.colCARHARACIKLAMA2, Me.colCARHARACIKLAMA3, Me.colCARHARMUHKOD, Me.colCARHARMASMER, Me.colCARHARIADEFLAG, Me.colCARHARKDVVADESI, Me.colCARHARKDVTUTAR, Me.colCARHARALACAK})
        Me.GridViewCariFisKalem.GridControl = Me.GridControl1
        Me.GridViewCariFisKalem.Name = "GridViewCariFisKalem"
        '
        'colCARHARCARKOD
        '
        Me.colCARHARCARKOD.Caption = "Cari Kod"
        Me.colCARHARCARKOD.ColumnEdit = Me.carisec
        Me.colCARHARCARKOD.FieldName = "CARHARCARKOD"
        Me.colCARHARCARKOD.Name = "colCARHARCARKOD"
        Me.colCARHARCARKOD.Visible = True
        Me.colCARHARCARKOD.VisibleIndex = 0
        '
        'colCARHARCARUNVAN
        '
        Me.colCARHARCARUNVAN.Caption = "Cari Ünvan"
        Me.colCARHARCARUNVAN.FieldName = "CARHARCARUNVAN"
        Me.colCARHARCARUNVAN.Name = "colCARHARCARUNVAN"
        Me.colCARHARCARUNVAN.Visible = True
        Me.colCARHARCARUNVAN.VisibleIndex = 1
        '
        'colCARHARCARKARSIKOD
        '
        Me.colCARHARCARKARSIKOD.Caption = "Karşı Cari Kod"
        Me.colCARHARCARKARSIKOD.ColumnEdit = Me.seckarsicar
        Me.colCARHARCARKARSIKOD.FieldName = "CARHARCARKARSIKOD"
        Me.colCARHARCARKARSIKOD.Name = "colCARHARCARKARSIKOD"
        Me.colCARHARCARKARSIKOD.OptionsColumn.ShowInCustomizationForm = False
        '
        'colCARHARCARKARSIUNVAN
        '
        Me.colCARHARCARKARSIUNVAN.Caption = "Karşı Cari Ünvan"
        Me.colCARHARCARKARSIUNVAN.FieldName = "CARHARCARKARSIUNVAN"
        Me.colCARHARCARKARSIUNVAN.Name = "colCARHARCARKARSIUNVAN"
        Me.colCARHARCARKARSIUNVAN.OptionsColumn.ShowInCustomizationForm = False
        '
        'colCARHARISTIPNO
        '
        Me.colCARHARISTIPNO.Caption = "İşlem Tipi"
        Me.colCARHARISTIPNO.ColumnEdit = Me.secislemtip
        Me.colCARHARISTIPNO.FieldName = "CARHARISTIPNO"
        Me.colCARHARISTIPNO.Name = "colCARHARISTIPNO"
        Me.colCARHARISTIPNO.Visible = True
        Me.colCARHARISTIPNO.VisibleIndex = 2
        '
        'colCARHARISTIPKOD
        '
        Me.colCARHARISTIPKOD.Caption = "İşlem Tip Kodu"
        Me.colCARHARISTIPKOD.FieldName = "CARHARISTIPKOD"
        Me.colCARHARISTIPKOD.Name = "colCARHARISTIPKOD"
        Me.colCARHARISTIPKOD.OptionsColumn.ShowInCustomizationForm = False
        '
        'colCARHAREVRAKNO
        '
        Me.colCARHAREVRAKNO.Caption = "Evrak No"
        Me.colCARHAREVRAKNO.FieldName = "CARHAREVRAKNO"
        Me.colCARHAREVRAKNO.Name = "colCARHAREVRAKNO"
        Me.colCARHAREVRAKNO.Visible = True
        Me.colCARHAREVRAKNO.VisibleIndex = 3
        '
        'colCARHARACIKLAMA
        '
        Me.colCARHARACIKLAMA.Caption = "Açıklama"
        Me.colCARHARACIKLAMA.FieldName = "CARHARACIKLAMA"
        Me.colCARHARACIKLAMA.Name = "colCARHARACIKLAMA"
        Me.colCARHARACIKLAMA.Visible = True
        Me.colCARHARACIKLAMA.VisibleIndex = 4
        '
        'colCARHARTUTAR
        '
        Me.colCARHARTUTAR.Caption = "Borç"
        Me.colCARHARTUTAR.ColumnEdit = Me.RepositoryItemCalcEdit1
        Me.colCARHARTUTAR.DisplayFormat.FormatString = "n2"
        Me.colCARHARTUTAR.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colCARHARTUTAR.FieldName = "CARHARBORC"
        Me.colCARHARTUTAR.GroupFormat.FormatString = "n2"
        Me.colCARHARTUTAR.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colCARHARTUTAR.Name = "colCARHARTUTAR"
        Me.colCARHARTUTAR.Visible = True
        Me.colCARHARTUTAR.VisibleIndex = 5
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        EditorButtonImageOptions31.Image = CType(resources.GetObject("EditorButtonImageOptions6.Image"), System.Drawing.Image)
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions31, New DevExpress.Utils.KeyShortcut(Global.System.Windows.Forms.Keys.None), SerializableAppearanceObject121, SerializableAppearanceObject122, SerializableAppearanceObject123, SerializableAppearanceObject124, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.RepositoryItemCalcEdit1.DisplayFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit1.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.EditFormat.FormatString = "n2"
        Me.RepositoryItemCalcEdit1.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'colCARHARDOVKOD
        '
        Me.colCARHARDOVKOD.Caption = "Döviz Kodu"
        Me.colCARHARDOVKOD.ColumnEdit = Me.secdovkod
        Me.colCARHARDOVKOD.FieldName = "CARHARDOVKOD"
        Me.colCARHARDOVKOD.Name = "colCARHARDOVKOD"
        Me.colCARHARDOVKOD.Visible = True
        Me.colCARHARDOVKOD.VisibleIndex = 7
        '
        'colCARHARDOVTUR
        '
        Me.colCARHARDOVTUR.Caption = "Döviz Türü"
        Me.colCARHARDOVTUR.ColumnEdit = Me.secdovtur
        Me.colCARHARDOVTUR.FieldName = "CARHARDOVTUR"
        Me.colCARHARDOVTUR.Name = "colCARHARDOVTUR"
        Me.colCARHARDOVTUR.Visible = True
        Me.colCARHARDOVTUR.VisibleIndex = 8
        Me.colCARHARDOVTUR.Width = 70
        '
        'colCARHARDOVTUTAR
        '
        Me.colCARHARDOVTUTAR.Caption = "Döviz Tutarı"
        Me.colCARHARDOVTUTAR.DisplayFormat.FormatString = "n5"
        Me.colCARHARDOVTUTAR.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colCARHARDOVTUTAR.FieldName = "CARHARDOVTUTAR"
        Me.colCARHARDOVTUTAR.GroupFormat.FormatString = "n5"
        Me.colCARHARDOVTUTAR.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colCARHARDOVTUTAR.Name = "colCARHARDOVTUTAR"
        Me.colCARHARDOVTUTAR.Visible = True
        Me.colCARHARDOVTUTAR.VisibleIndex = 9
        '
        'colCARHARVADETAR
        '
        Me.colCARHARVADETAR.Caption = "Vade Tarihi"
        Me.colCARHARVADETAR.DisplayFormat.FormatString = "d"
        Me.colCARHARVADETAR.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colCARHARVADETAR.FieldName = "CARHARVADETAR"
        Me.colCARHARVADETAR.GroupFormat.FormatString = "d"
        Me.colCARHARVADETAR.GroupFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colCARHARVADETAR.Name = "colCARHARVADETAR"
        Me.colCARHARVADETAR.Visible = True
        Me.colCARHARVADETAR.VisibleIndex = 11
        '
        'colCARHARVALORTAR
        '
        Me.colCARHARVALORTAR.Caption = "Valör Tarihi"
        Me.colCARHARVALORTAR.DisplayFormat.FormatString = "d"
        Me.colCARHARVALORTAR.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colCARHARVALORTAR.FieldName = "CARHARVALORTAR"
        Me.colCARHARVALORTAR.GroupFormat.FormatString = "d"
        Me.colCARHARVALORTAR.GroupFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colCARHARVALORTAR.Name = "colCARHARVALORTAR"
        '
        'colCARHAROZKOD
        '
        Me.colCARHAROZKOD.Caption = "Özel Kod"
        Me.colCARHAROZKOD.ColumnEdit = Me.secozkod
        Me.colCARHAROZKOD.FieldName = "CARHAROZKOD"
        Me.colCARHAROZKOD.Name = "colCARHAROZKOD"
        Me.colCARHAROZKOD.Visible = True
        Me.colCARHAROZKOD.VisibleIndex = 10
        '
        'colCARHARCSKENDI
        '
        Me.colCARHARCSKENDI.Caption = "Kendi Çek/Senet"
        Me.colCARHARCSKENDI.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.colCARHARCSKENDI.FieldName = "CARHARCSKENDI2"
        Me.colCARHARCSKENDI.Name = "colCARHARCSKENDI"
        '
        'RepositoryItemCheckEdit1
        '
        Me.RepositoryItemCheckEdit1.AutoHeight = False
        Me.RepositoryItemCheckEdit1.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgToggle1
        Me.RepositoryItemCheckEdit1.Name = "RepositoryItemCheckEdit1"
        Me.RepositoryItemCheckEdit1.NullStyle = DevExpress.XtraEditors.Controls.StyleIndeterminate.Unchecked
        '
        'colCARHARODENDI
        '
        Me.colCARHARODENDI.Caption = "Ödendi"
        Me.colCARHARODENDI.ColumnEdit = Me.secodendi
        Me.colCARHARODENDI.FieldName = "CARHARODENDI2"
        Me.colCARHARODENDI.Name = "colCARHARODENDI"
        '
        'colCARHARACIKLAMA1
        '
        Me.colCARHARACIKLAMA1.Caption = "Açıklama 1"
        Me.colCARHARACIKLAMA1.FieldName = "CARHARACIKLAMA1"
        Me.colCARHARACIKLAMA1.Name = "colCARHARACIKLAMA1"
        Me.colCARHARACIKLAMA1.Visible = True
        Me.colCARHARACIKLAMA1.VisibleIndex = 12
        '
        'colCARHARACIKLAMA2
        '
        Me.colCARHARACIKLAMA2.Caption = "Açıklama 2"
        Me.colCARHARACIKLAMA2.FieldName = "CARHARACIKLAMA2"
        Me.colCARHARACIKLAMA2.Name = "colCARHARACIKLAMA2"
        Me.colCARHARACIKLAMA2.Visible = True
        Me.colCARHARACIKLAMA2.VisibleIndex = 13
        '
        'colCARHARACIKLAMA3
        '
        Me.colCARHARACIKLAMA3.Caption = "Açıklama 3"
        Me.colCARHARACIKLAMA3.FieldName = "CARHARACIKLAMA3"
        Me.colCARHARACIKLAMA3.Name = "colCARHARACIKLAMA3"
        Me.colCARHARACIKLAMA3.Visible = True
        Me.colCARHARACIKLAMA3.VisibleIndex = 14
        '
        'colCARHARMUHKOD
        '
        Me.colCARHARMUHKOD.Caption = "Muhasebe Kodu"
        Me.colCARHARMUHKOD.ColumnEdit = Me.secmuhkod
        Me.colCARHARMUHKOD.FieldName = "CARHARMUHKOD"
        Me.colCARHARMUHKOD.Name = "colCARHARMUHKOD"
        Me.colCARHARMUHKOD.Visible = True
        Me.colCARHARMUHKOD.VisibleIndex = 15
        '
        'colCARHARMASMER
        '
        Me.colCARHARMASMER.Caption = "Masraf Merkezi"
        Me.colCARHARMASMER.ColumnEdit = Me.secmasmer
        Me.colCARHARMASMER.FieldName = "CARHARMASMER"
        Me.colCARHARMASMER.Name = "colCARHARMASMER"
        Me.colCARHARMASMER.Visible = True
        Me.colCARHARMASMER.VisibleIndex = 16
        '
        'colCARHARIADEFLAG
        '
        Me.colCARHARIADEFLAG.Caption = "Iade Mi?"
        Me.colCARHARIADEFLAG.ColumnEdit = Me.RepositoryItemCheckEdit1
        Me.colCARHARIADEFLAG.FieldName = "CARHARIADEFLAG2"
        Me.colCARHARIADEFLAG.Name = "colCARHARIADEFLAG"
        Me.colCARHARIADEFLAG.OptionsColumn.ShowInCustomizationForm = False
        '
        'colCARHARKDVVADESI
        '
        Me.colCARHARKDVVADESI.Caption = "Kdv Vadesi"
        Me.colCARHARKDVVADESI.DisplayFormat.FormatString = "d"
        Me.colCARHARKDVVADESI.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colCARHARKDVVADESI.FieldName = "CARHARKDVVADESI"
        Me.colCARHARKDVVADESI.GroupFormat.FormatString = "d"
        Me.colCARHARKDVVADESI.GroupFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.colCARHARKDVVADESI.Name = "colCARHARKDVVADESI"
        Me.colCARHARKDVVADESI.OptionsColumn.ShowInCustomizationForm = False
        '
        'colCARHARKDVTUTAR
        '
        Me.colCARHARKDVTUTAR.Caption = "Kdv Tutarı"
        Me.colCARHARKDVTUTAR.DisplayFormat.FormatString = "n2"
        Me.colCARHARKDVTUTAR.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colCARHARKDVTUTAR.FieldName = "CARHARKDVTUTAR"
        Me.colCARHARKDVTUTAR.GroupFormat.FormatString = "n2"
        Me.colCARHARKDVTUTAR.GroupFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colCARHARKDVTUTAR.Name = "colCARHARKDVTUTAR"
        Me.colCARHARKDVTUTAR.OptionsColumn.ShowInCustomizationForm = False
        '
        'colCARHARALACAK
        '
        Me.colCARHARALACAK.Caption = "Alacak"
        Me.colCARHARALACAK.ColumnEdit = Me.RepositoryItemCalcEdit1
        Me.colCARHARALACAK.DisplayFormat.FormatString = "n2"
        Me.colCARHARALACAK.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colCARHARALACAK.FieldName = "CARHARALACAK"
        Me.colCARHARALACAK.Name = "colCARHARALACAK"
        Me.colCARHARALACAK.Visible = True
        Me.colCARHARALACAK.VisibleIndex = 6
        '
        'GroupControl2
        '
        Me.GroupControl2.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl2.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl2.Controls.Add(Me.GridControl1)
        Me.GroupControl2.Controls.Add(Me.GroupControl3)
        Me.GroupControl2.Controls.Add(Me.StandaloneBarDockControl1)
        Me.GroupControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl2.Location = New System.Drawing.Point(0, 176)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(1430, 544)
        Me.GroupControl2.TabIndex = 1
        Me.GroupControl2.Text = "Hareketler"
        '
        'GroupControl3
        '
        Me.GroupControl3.CaptionImageOptions.Image = CType(resources.GetObject("GroupControl3.CaptionImageOptions.Image"), System.Drawing.Image)
        Me.GroupControl3.Controls.Add(Me.UserCariBakiye1)
        Me.GroupControl3.Controls.Add(Me.GridControl3)
        Me.GroupControl3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupControl3.Location = New System.Drawing.Point(2, 366)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(1426, 176)
        Me.GroupControl3.TabIndex = 29
        Me.GroupControl3.Text = "Toplamlar"
        '
        'UserCariBakiye1
        '
        Me.UserCariBakiye1.Dock = System.Windows.Forms.DockStyle.Left
        Me.UserCariBakiye1.Location = New System.Drawing.Point(2, 27)
        Me.UserCariBakiye1.Margin = New System.Windows.Forms.Padding(4)
        Me.UserCariBakiye1.Name = "UserCariBakiye1"
        Me.UserCariBakiye1.Size = New System.Drawing.Size(445, 147)
        Me.UserCariBakiye1.TabIndex = 23
        '
        'GridControl3
        '
        Me.GridControl3.Dock = System.Windows.Forms.DockStyle.Right
        Me.GridControl3.Location = New System.Drawing.Point(967, 27)
        Me.GridControl3.MainView = Me.GridViewCariAltToplam
        Me.GridControl3.MenuManager = Me.BarManager1
        Me.GridControl3.Name = "GridControl3"
        Me.GridControl3.Size = New System.Drawing.Size(457, 147)
        Me.GridControl3.TabIndex = 22
        Me.GridControl3.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewCariAltToplam})
        '
        'GridViewCariAltToplam
        '
        Me.GridViewCariAltToplam.Appearance.EvenRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.GridViewCariAltToplam.Appearance.EvenRow.Font = New System.Drawing.Font("Calibri", 8.75!, System.Drawing.FontStyle.Bold)
        Me.GridViewCariAltToplam.Appearance.EvenRow.ForeColor = System.Drawing.Color.White
        Me.GridViewCariAltToplam.Appearance.EvenRow.Options.UseBackColor = True
        Me.GridViewCariAltToplam.Appearance.EvenRow.Options.UseFont = True
        Me.GridViewCariAltToplam.Appearance.EvenRow.Options.UseForeColor = True
        Me.GridViewCariAltToplam.Appearance.HeaderPanel.Font = New System.Drawing.Font("Calibri", 8.75!, System.Drawing.FontStyle.Bold)
        Me.GridViewCariAltToplam.Appearance.HeaderPanel.ForeColor = System.Drawing.Color.Navy
        Me.GridViewCariAltToplam.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridViewCariAltToplam.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.GridViewCariAltToplam.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.GridViewCariAltToplam.Appearance.HeaderPanel.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridViewCariAltToplam.Appearance.Row.BackColor = System.Drawing.Color.DarkOrange
        Me.GridViewCariAltToplam.Appearance.Row.Font = New System.Drawing.Font("Calibri", 8.75!, System.Drawing.FontStyle.Bold)
        Me.GridViewCariAltToplam.Appearance.Row.ForeColor = System.Drawing.Color.White
        Me.GridViewCariAltToplam.Appearance.Row.Options.UseBackColor = True
        Me.GridViewCariAltToplam.Appearance.Row.Options.UseFont = True
        Me.GridViewCariAltToplam.Appearance.Row.Options.UseForeColor = True
        Me.GridViewCariAltToplam.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn10, Me.GridColumn11, Me.GridColumn12})
        Me.GridViewCariAltToplam.GridControl = Me.GridControl3
        Me.GridViewCariAltToplam.Name = "GridViewCariAltToplam"
        Me.GridViewCariAltToplam.OptionsBehavior.Editable = False
        Me.GridViewCariAltToplam.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewCariAltToplam.OptionsSelection.EnableAppearanceFocusedRow = False
        Me.GridViewCariAltToplam.OptionsSelection.EnableAppearanceHideSelection = False
        Me.GridViewCariAltToplam.OptionsView.ColumnAutoWidth = False
        Me.GridViewCariAltToplam.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridViewCariAltToplam.OptionsView.EnableAppearanceEvenRow = True
        Me.GridViewCariAltToplam.OptionsView.ShowGroupPanel = False
        Me.GridViewCariAltToplam.OptionsView.ShowIndicator = False
        Me.GridViewCariAltToplam.RowHeight = 23
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = " "
        Me.GridColumn10.FieldName = "DOVKOD"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Visible = True
        Me.GridColumn10.VisibleIndex = 0
        Me.GridColumn10.Width = 146
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Borç"
        Me.GridColumn11.DisplayFormat.FormatString = "n"
        Me.GridColumn11.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn11.FieldName = "BORC"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.Visible = True
        Me.GridColumn11.VisibleIndex = 1
        Me.GridColumn11.Width = 142
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "Alacak"
        Me.GridColumn12.DisplayFormat.FormatString = "n"
        Me.GridColumn12.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn12.FieldName = "ALACAK"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.Visible = True
        Me.GridColumn12.VisibleIndex = 2
        Me.GridColumn12.Width = 120
        '
        'FrmCarFis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1430, 720)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Controls.Add(Me.BarDockControl3)
        Me.Controls.Add(Me.BarDockControl4)
        Me.Controls.Add(Me.BarDockControl2)
        Me.Controls.Add(Me.BarDockControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.IconOptions.Icon = CType(resources.GetObject("FrmCarFis.IconOptions.Icon"), System.Drawing.Icon)
        Me.Name = "FrmCarFis"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cari Fişi"
        CType(Me.carisec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seckarsicar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secislemtip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secdovkod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secdovtur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secozkod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secodendi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secmuhkod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.secmasmer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.tabFisBilgileri.ResumeLayout(False)
        Me.tabFisBilgileri.PerformLayout()
        CType(Me.txtcarfisevrakno1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfistar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfistar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfisevrakno2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfisevrakno3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfiscarkod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfiscarunvan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfiscarkarsikod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfiscarkarsiunvan.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.txtcarfisozkod1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfisozkod2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfisozkod3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabEkBilgiler.ResumeLayout(False)
        Me.tabEkBilgiler.PerformLayout()
        CType(Me.txtcarfisisykod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfismasmer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfisaciklama3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfisaciklama2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfisaciklama1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDuzenleme.ResumeLayout(False)
        Me.tabDuzenleme.PerformLayout()
        CType(Me.txtcarfisonaykod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfisonaytar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfisonaytar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfisonaynot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfiskontkod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfiskonttar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfiskonttar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfiskontnot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfishaznot.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfishaztar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfishaztar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfishazkod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDovizDegerleri.ResumeLayout(False)
        Me.tabDovizDegerleri.PerformLayout()
        CType(Me.txtcarfisdovkur.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfiskartdovtop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfisdovtar.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfisdovtar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfisdovkod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfisdovtur.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabBaglanti.ResumeLayout(False)
        Me.tabBaglanti.PerformLayout()
        CType(Me.txtcarfiskarrefno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfisrefno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCarFisTipi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfissevno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfistrntar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfistrnrefno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfistrntipi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfiskaynak.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtcarfismuhrefno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewCariFisKalem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCheckEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        CType(Me.GridControl3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewCariAltToplam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
