Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DxMenu
    Inherits DevExpress.XtraBars.FluentDesignSystem.FluentDesignForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DxMenu))
        Me.FluentDesignFormContainer1 = New DevExpress.XtraBars.FluentDesignSystem.FluentDesignFormContainer()
        Me.AccordionControl1 = New DevExpress.XtraBars.Navigation.AccordionControl()
        Me.AccordionControlElement1 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement7 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement20 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement21 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement22 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement23 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement24 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement25 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement8 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement26 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement27 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement28 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlSeparator1 = New DevExpress.XtraBars.Navigation.AccordionControlSeparator()
        Me.AccordionControlElement29 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement30 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement31 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement34 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlSeparator2 = New DevExpress.XtraBars.Navigation.AccordionControlSeparator()
        Me.AccordionControlElement35 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement36 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement37 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlSeparator3 = New DevExpress.XtraBars.Navigation.AccordionControlSeparator()
        Me.AccordionControlElement38 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement39 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement40 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement41 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement9 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement64 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement65 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement66 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement67 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement68 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement10 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement42 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement43 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement44 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement45 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement46 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement47 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement48 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement49 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement50 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement51 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement52 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement53 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement54 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement55 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement56 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement57 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement58 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement59 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement60 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement61 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement62 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement63 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement2 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement11 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement12 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement13 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement3 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement14 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement15 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement16 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement4 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement17 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement18 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement19 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement5 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement6 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.FluentDesignFormControl1 = New DevExpress.XtraBars.FluentDesignSystem.FluentDesignFormControl()
        Me.AccordionControlElement32 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement33 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.XtraTabbedMdiManager1 = New DevExpress.XtraTabbedMdi.XtraTabbedMdiManager(Me.components)
        CType(Me.AccordionControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FluentDesignFormControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabbedMdiManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FluentDesignFormContainer1
        '
        Me.FluentDesignFormContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FluentDesignFormContainer1.Location = New System.Drawing.Point(218, 27)
        Me.FluentDesignFormContainer1.Margin = New System.Windows.Forms.Padding(2)
        Me.FluentDesignFormContainer1.Name = "FluentDesignFormContainer1"
        Me.FluentDesignFormContainer1.Size = New System.Drawing.Size(956, 609)
        Me.FluentDesignFormContainer1.TabIndex = 0
        '
        'AccordionControl1
        '
        Me.AccordionControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.AccordionControl1.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.AccordionControlElement1, Me.AccordionControlElement2, Me.AccordionControlElement3, Me.AccordionControlElement4, Me.AccordionControlElement5, Me.AccordionControlElement6})
        Me.AccordionControl1.Location = New System.Drawing.Point(0, 27)
        Me.AccordionControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.AccordionControl1.Name = "AccordionControl1"
        Me.AccordionControl1.OptionsMinimizing.NormalWidth = 218
        Me.AccordionControl1.ScrollBarMode = DevExpress.XtraBars.Navigation.ScrollBarMode.Touch
        Me.AccordionControl1.ShowFilterControl = DevExpress.XtraBars.Navigation.ShowFilterControl.Always
        Me.AccordionControl1.Size = New System.Drawing.Size(218, 609)
        Me.AccordionControl1.TabIndex = 1
        Me.AccordionControl1.ViewType = DevExpress.XtraBars.Navigation.AccordionControlViewType.HamburgerMenu
        '
        'AccordionControlElement1
        '
        Me.AccordionControlElement1.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.AccordionControlElement7, Me.AccordionControlElement8, Me.AccordionControlElement9, Me.AccordionControlElement10})
        Me.AccordionControlElement1.Expanded = True
        Me.AccordionControlElement1.ImageOptions.Image = CType(resources.GetObject("AccordionControlElement1.ImageOptions.Image"), System.Drawing.Image)
        Me.AccordionControlElement1.Name = "AccordionControlElement1"
        Me.AccordionControlElement1.Text = "Accounts"
        '
        'AccordionControlElement7
        '
        Me.AccordionControlElement7.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.AccordionControlElement20, Me.AccordionControlElement21, Me.AccordionControlElement22, Me.AccordionControlElement23, Me.AccordionControlElement24, Me.AccordionControlElement25})
        Me.AccordionControlElement7.ImageOptions.Image = CType(resources.GetObject("AccordionControlElement7.ImageOptions.Image"), System.Drawing.Image)
        Me.AccordionControlElement7.Name = "AccordionControlElement7"
        Me.AccordionControlElement7.Text = "Files"
        '
        'AccordionControlElement20
        '
        Me.AccordionControlElement20.Name = "AccordionControlElement20"
        Me.AccordionControlElement20.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement20.Text = "Account Master"
        '
        'AccordionControlElement21
        '
        Me.AccordionControlElement21.Name = "AccordionControlElement21"
        Me.AccordionControlElement21.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement21.Text = "Group Master"
        '
        'AccordionControlElement22
        '
        Me.AccordionControlElement22.Name = "AccordionControlElement22"
        Me.AccordionControlElement22.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement22.Text = "Narration Master"
        '
        'AccordionControlElement23
        '
        Me.AccordionControlElement23.Name = "AccordionControlElement23"
        Me.AccordionControlElement23.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement23.Text = "Branch Master"
        '
        'AccordionControlElement24
        '
        Me.AccordionControlElement24.Name = "AccordionControlElement24"
        Me.AccordionControlElement24.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement24.Text = "Profit Center"
        '
        'AccordionControlElement25
        '
        Me.AccordionControlElement25.Name = "AccordionControlElement25"
        Me.AccordionControlElement25.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement25.Text = "Currency Master"
        '
        'AccordionControlElement8
        '
        Me.AccordionControlElement8.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.AccordionControlElement26, Me.AccordionControlElement27, Me.AccordionControlElement28, Me.AccordionControlSeparator1, Me.AccordionControlElement29, Me.AccordionControlElement30, Me.AccordionControlElement31, Me.AccordionControlElement34, Me.AccordionControlSeparator2, Me.AccordionControlElement35, Me.AccordionControlElement36, Me.AccordionControlElement37, Me.AccordionControlSeparator3, Me.AccordionControlElement38, Me.AccordionControlElement39, Me.AccordionControlElement40, Me.AccordionControlElement41})
        Me.AccordionControlElement8.ImageOptions.Image = CType(resources.GetObject("AccordionControlElement8.ImageOptions.Image"), System.Drawing.Image)
        Me.AccordionControlElement8.Name = "AccordionControlElement8"
        Me.AccordionControlElement8.Text = "Transactions"
        '
        'AccordionControlElement26
        '
        Me.AccordionControlElement26.Name = "AccordionControlElement26"
        Me.AccordionControlElement26.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement26.Text = "Receipt Voucher"
        '
        'AccordionControlElement27
        '
        Me.AccordionControlElement27.Name = "AccordionControlElement27"
        Me.AccordionControlElement27.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement27.Text = "Payment Voucher"
        '
        'AccordionControlElement28
        '
        Me.AccordionControlElement28.Name = "AccordionControlElement28"
        Me.AccordionControlElement28.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement28.Text = "Journal Voucher"
        '
        'AccordionControlSeparator1
        '
        Me.AccordionControlSeparator1.Name = "AccordionControlSeparator1"
        '
        'AccordionControlElement29
        '
        Me.AccordionControlElement29.Name = "AccordionControlElement29"
        Me.AccordionControlElement29.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement29.Text = "Purchase Voucher"
        '
        'AccordionControlElement30
        '
        Me.AccordionControlElement30.Name = "AccordionControlElement30"
        Me.AccordionControlElement30.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement30.Text = "Sales Voucher"
        '
        'AccordionControlElement31
        '
        Me.AccordionControlElement31.Name = "AccordionControlElement31"
        Me.AccordionControlElement31.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement31.Text = "Purchase Return Voucher"
        '
        'AccordionControlElement34
        '
        Me.AccordionControlElement34.Name = "AccordionControlElement34"
        Me.AccordionControlElement34.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement34.Text = "Sales Return Voucher"
        '
        'AccordionControlSeparator2
        '
        Me.AccordionControlSeparator2.Name = "AccordionControlSeparator2"
        '
        'AccordionControlElement35
        '
        Me.AccordionControlElement35.Name = "AccordionControlElement35"
        Me.AccordionControlElement35.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement35.Text = "Opening Voucher Entry"
        '
        'AccordionControlElement36
        '
        Me.AccordionControlElement36.Name = "AccordionControlElement36"
        Me.AccordionControlElement36.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement36.Text = "Closing Stock Entry"
        '
        'AccordionControlElement37
        '
        Me.AccordionControlElement37.Name = "AccordionControlElement37"
        Me.AccordionControlElement37.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement37.Text = "Check Clearing Entry"
        '
        'AccordionControlSeparator3
        '
        Me.AccordionControlSeparator3.Name = "AccordionControlSeparator3"
        '
        'AccordionControlElement38
        '
        Me.AccordionControlElement38.Name = "AccordionControlElement38"
        Me.AccordionControlElement38.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement38.Text = "BranchWise Receipt Voucher"
        '
        'AccordionControlElement39
        '
        Me.AccordionControlElement39.Name = "AccordionControlElement39"
        Me.AccordionControlElement39.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement39.Text = "BranchWise Payment Voucher"
        '
        'AccordionControlElement40
        '
        Me.AccordionControlElement40.Name = "AccordionControlElement40"
        Me.AccordionControlElement40.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement40.Text = "BranchWise Journal MCR"
        '
        'AccordionControlElement41
        '
        Me.AccordionControlElement41.Name = "AccordionControlElement41"
        Me.AccordionControlElement41.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement41.Text = "BranchWise Journal MDR"
        '
        'AccordionControlElement9
        '
        Me.AccordionControlElement9.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.AccordionControlElement64, Me.AccordionControlElement65, Me.AccordionControlElement66, Me.AccordionControlElement67, Me.AccordionControlElement68})
        Me.AccordionControlElement9.ImageOptions.Image = CType(resources.GetObject("AccordionControlElement9.ImageOptions.Image"), System.Drawing.Image)
        Me.AccordionControlElement9.Name = "AccordionControlElement9"
        Me.AccordionControlElement9.Text = "PDC"
        '
        'AccordionControlElement64
        '
        Me.AccordionControlElement64.Name = "AccordionControlElement64"
        Me.AccordionControlElement64.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement64.Text = "PDC In"
        '
        'AccordionControlElement65
        '
        Me.AccordionControlElement65.Name = "AccordionControlElement65"
        Me.AccordionControlElement65.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement65.Text = "PDC Out"
        '
        'AccordionControlElement66
        '
        Me.AccordionControlElement66.Name = "AccordionControlElement66"
        Me.AccordionControlElement66.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement66.Text = "PDC In Register"
        '
        'AccordionControlElement67
        '
        Me.AccordionControlElement67.Name = "AccordionControlElement67"
        Me.AccordionControlElement67.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement67.Text = "PDC Realisation"
        '
        'AccordionControlElement68
        '
        Me.AccordionControlElement68.Name = "AccordionControlElement68"
        Me.AccordionControlElement68.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement68.Text = "PDC Settings"
        '
        'AccordionControlElement10
        '
        Me.AccordionControlElement10.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.AccordionControlElement42, Me.AccordionControlElement43, Me.AccordionControlElement44, Me.AccordionControlElement45, Me.AccordionControlElement46, Me.AccordionControlElement47, Me.AccordionControlElement48, Me.AccordionControlElement49, Me.AccordionControlElement50, Me.AccordionControlElement51, Me.AccordionControlElement52, Me.AccordionControlElement53, Me.AccordionControlElement54, Me.AccordionControlElement55, Me.AccordionControlElement56, Me.AccordionControlElement57, Me.AccordionControlElement58, Me.AccordionControlElement59, Me.AccordionControlElement60, Me.AccordionControlElement61, Me.AccordionControlElement62, Me.AccordionControlElement63})
        Me.AccordionControlElement10.ImageOptions.Image = CType(resources.GetObject("AccordionControlElement10.ImageOptions.Image"), System.Drawing.Image)
        Me.AccordionControlElement10.Name = "AccordionControlElement10"
        Me.AccordionControlElement10.Text = "Reports"
        '
        'AccordionControlElement42
        '
        Me.AccordionControlElement42.Name = "AccordionControlElement42"
        Me.AccordionControlElement42.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement42.Text = "Account Master List"
        '
        'AccordionControlElement43
        '
        Me.AccordionControlElement43.Name = "AccordionControlElement43"
        Me.AccordionControlElement43.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement43.Text = "Day Book"
        '
        'AccordionControlElement44
        '
        Me.AccordionControlElement44.Name = "AccordionControlElement44"
        Me.AccordionControlElement44.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement44.Text = "Ledger"
        '
        'AccordionControlElement45
        '
        Me.AccordionControlElement45.Name = "AccordionControlElement45"
        Me.AccordionControlElement45.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement45.Text = "Trial Balance"
        '
        'AccordionControlElement46
        '
        Me.AccordionControlElement46.Name = "AccordionControlElement46"
        Me.AccordionControlElement46.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement46.Text = "Balance Sheet"
        '
        'AccordionControlElement47
        '
        Me.AccordionControlElement47.Name = "AccordionControlElement47"
        Me.AccordionControlElement47.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement47.Text = "Profit And Loss"
        '
        'AccordionControlElement48
        '
        Me.AccordionControlElement48.Name = "AccordionControlElement48"
        Me.AccordionControlElement48.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement48.Text = "Accounts Receivable"
        '
        'AccordionControlElement49
        '
        Me.AccordionControlElement49.Name = "AccordionControlElement49"
        Me.AccordionControlElement49.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement49.Text = "Accounts Payable"
        '
        'AccordionControlElement50
        '
        Me.AccordionControlElement50.Name = "AccordionControlElement50"
        Me.AccordionControlElement50.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement50.Text = "Bank Reconcillation Report"
        '
        'AccordionControlElement51
        '
        Me.AccordionControlElement51.Name = "AccordionControlElement51"
        Me.AccordionControlElement51.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement51.Text = "Branchwise Trial Balance"
        '
        'AccordionControlElement52
        '
        Me.AccordionControlElement52.Name = "AccordionControlElement52"
        Me.AccordionControlElement52.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement52.Text = "Bank Pass Book"
        '
        'AccordionControlElement53
        '
        Me.AccordionControlElement53.Name = "AccordionControlElement53"
        Me.AccordionControlElement53.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement53.Text = "Cash Flow"
        '
        'AccordionControlElement54
        '
        Me.AccordionControlElement54.Name = "AccordionControlElement54"
        Me.AccordionControlElement54.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement54.Text = "Fund Flow"
        '
        'AccordionControlElement55
        '
        Me.AccordionControlElement55.Name = "AccordionControlElement55"
        Me.AccordionControlElement55.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement55.Text = "Schedules"
        '
        'AccordionControlElement56
        '
        Me.AccordionControlElement56.Name = "AccordionControlElement56"
        Me.AccordionControlElement56.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement56.Text = "Transaction List"
        '
        'AccordionControlElement57
        '
        Me.AccordionControlElement57.Name = "AccordionControlElement57"
        Me.AccordionControlElement57.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement57.Text = "Interest Calculate"
        '
        'AccordionControlElement58
        '
        Me.AccordionControlElement58.Name = "AccordionControlElement58"
        Me.AccordionControlElement58.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement58.Text = "Narration Ledger"
        '
        'AccordionControlElement59
        '
        Me.AccordionControlElement59.Name = "AccordionControlElement59"
        Me.AccordionControlElement59.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement59.Text = "Accounts Extract"
        '
        'AccordionControlElement60
        '
        Me.AccordionControlElement60.Name = "AccordionControlElement60"
        Me.AccordionControlElement60.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement60.Text = "Purchase Resgister"
        '
        'AccordionControlElement61
        '
        Me.AccordionControlElement61.Name = "AccordionControlElement61"
        Me.AccordionControlElement61.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement61.Text = "Sales Register"
        '
        'AccordionControlElement62
        '
        Me.AccordionControlElement62.Name = "AccordionControlElement62"
        Me.AccordionControlElement62.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement62.Text = "Purchase Return Register"
        '
        'AccordionControlElement63
        '
        Me.AccordionControlElement63.Name = "AccordionControlElement63"
        Me.AccordionControlElement63.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement63.Text = "Sales Return Register"
        '
        'AccordionControlElement2
        '
        Me.AccordionControlElement2.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.AccordionControlElement11, Me.AccordionControlElement12, Me.AccordionControlElement13})
        Me.AccordionControlElement2.ImageOptions.Image = CType(resources.GetObject("AccordionControlElement2.ImageOptions.Image"), System.Drawing.Image)
        Me.AccordionControlElement2.Name = "AccordionControlElement2"
        Me.AccordionControlElement2.Text = "Inventory"
        '
        'AccordionControlElement11
        '
        Me.AccordionControlElement11.ImageOptions.Image = CType(resources.GetObject("AccordionControlElement11.ImageOptions.Image"), System.Drawing.Image)
        Me.AccordionControlElement11.Name = "AccordionControlElement11"
        Me.AccordionControlElement11.Text = "Files"
        '
        'AccordionControlElement12
        '
        Me.AccordionControlElement12.Expanded = True
        Me.AccordionControlElement12.ImageOptions.Image = CType(resources.GetObject("AccordionControlElement12.ImageOptions.Image"), System.Drawing.Image)
        Me.AccordionControlElement12.Name = "AccordionControlElement12"
        Me.AccordionControlElement12.Text = "Transactions"
        '
        'AccordionControlElement13
        '
        Me.AccordionControlElement13.ImageOptions.Image = CType(resources.GetObject("AccordionControlElement13.ImageOptions.Image"), System.Drawing.Image)
        Me.AccordionControlElement13.Name = "AccordionControlElement13"
        Me.AccordionControlElement13.Text = "Reports"
        '
        'AccordionControlElement3
        '
        Me.AccordionControlElement3.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.AccordionControlElement14, Me.AccordionControlElement15, Me.AccordionControlElement16})
        Me.AccordionControlElement3.ImageOptions.Image = CType(resources.GetObject("AccordionControlElement3.ImageOptions.Image"), System.Drawing.Image)
        Me.AccordionControlElement3.Name = "AccordionControlElement3"
        Me.AccordionControlElement3.Text = "Job Works"
        '
        'AccordionControlElement14
        '
        Me.AccordionControlElement14.Name = "AccordionControlElement14"
        Me.AccordionControlElement14.Text = "Files"
        '
        'AccordionControlElement15
        '
        Me.AccordionControlElement15.Name = "AccordionControlElement15"
        Me.AccordionControlElement15.Text = "Transactions"
        '
        'AccordionControlElement16
        '
        Me.AccordionControlElement16.Name = "AccordionControlElement16"
        Me.AccordionControlElement16.Text = "Reports"
        '
        'AccordionControlElement4
        '
        Me.AccordionControlElement4.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.AccordionControlElement17, Me.AccordionControlElement18, Me.AccordionControlElement19})
        Me.AccordionControlElement4.ImageOptions.Image = CType(resources.GetObject("AccordionControlElement4.ImageOptions.Image"), System.Drawing.Image)
        Me.AccordionControlElement4.Name = "AccordionControlElement4"
        Me.AccordionControlElement4.Text = "Delivery"
        '
        'AccordionControlElement17
        '
        Me.AccordionControlElement17.Name = "AccordionControlElement17"
        Me.AccordionControlElement17.Text = "Files"
        '
        'AccordionControlElement18
        '
        Me.AccordionControlElement18.Name = "AccordionControlElement18"
        Me.AccordionControlElement18.Text = "Transations"
        '
        'AccordionControlElement19
        '
        Me.AccordionControlElement19.Name = "AccordionControlElement19"
        Me.AccordionControlElement19.Text = "Reports"
        '
        'AccordionControlElement5
        '
        Me.AccordionControlElement5.ImageOptions.Image = CType(resources.GetObject("AccordionControlElement5.ImageOptions.Image"), System.Drawing.Image)
        Me.AccordionControlElement5.Name = "AccordionControlElement5"
        Me.AccordionControlElement5.Text = "Dashboard"
        '
        'AccordionControlElement6
        '
        Me.AccordionControlElement6.Expanded = True
        Me.AccordionControlElement6.ImageOptions.Image = CType(resources.GetObject("AccordionControlElement6.ImageOptions.Image"), System.Drawing.Image)
        Me.AccordionControlElement6.Name = "AccordionControlElement6"
        Me.AccordionControlElement6.Text = "Tools"
        '
        'FluentDesignFormControl1
        '
        Me.FluentDesignFormControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.FluentDesignFormControl1.FluentDesignForm = Me
        Me.FluentDesignFormControl1.Location = New System.Drawing.Point(0, 0)
        Me.FluentDesignFormControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.FluentDesignFormControl1.Name = "FluentDesignFormControl1"
        Me.FluentDesignFormControl1.Size = New System.Drawing.Size(1174, 27)
        Me.FluentDesignFormControl1.TabIndex = 2
        Me.FluentDesignFormControl1.TabStop = False
        '
        'AccordionControlElement32
        '
        Me.AccordionControlElement32.Name = "AccordionControlElement32"
        Me.AccordionControlElement32.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement32.Text = "Element31"
        '
        'AccordionControlElement33
        '
        Me.AccordionControlElement33.Name = "AccordionControlElement33"
        Me.AccordionControlElement33.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement33.Text = "Element31"
        '
        'XtraTabbedMdiManager1
        '
        Me.XtraTabbedMdiManager1.MdiParent = Me
        Me.XtraTabbedMdiManager1.SetNextMdiChildMode = DevExpress.XtraTabbedMdi.SetNextMdiChildMode.Windows
        '
        'DxMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1174, 636)
        Me.ControlContainer = Me.FluentDesignFormContainer1
        Me.Controls.Add(Me.FluentDesignFormContainer1)
        Me.Controls.Add(Me.AccordionControl1)
        Me.Controls.Add(Me.FluentDesignFormControl1)
        Me.FluentDesignFormControl = Me.FluentDesignFormControl1
        Me.IsMdiContainer = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "DxMenu"
        Me.NavigationControl = Me.AccordionControl1
        Me.Text = "Form1"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.AccordionControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FluentDesignFormControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabbedMdiManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents FluentDesignFormContainer1 As DevExpress.XtraBars.FluentDesignSystem.FluentDesignFormContainer
    Friend WithEvents AccordionControl1 As DevExpress.XtraBars.Navigation.AccordionControl
    Friend WithEvents AccordionControlElement1 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents FluentDesignFormControl1 As DevExpress.XtraBars.FluentDesignSystem.FluentDesignFormControl
    Friend WithEvents AccordionControlElement7 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement8 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement9 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement10 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement2 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement11 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement12 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement13 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement3 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement14 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement15 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement16 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement4 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement17 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement18 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement19 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement5 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement6 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement20 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement21 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement22 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement23 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement24 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement25 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement26 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement27 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement28 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement29 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement30 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement31 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement34 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement35 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement36 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement37 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement38 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement39 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement40 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement41 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement32 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement33 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Private WithEvents AccordionControlSeparator1 As DevExpress.XtraBars.Navigation.AccordionControlSeparator
    Private WithEvents AccordionControlSeparator2 As DevExpress.XtraBars.Navigation.AccordionControlSeparator
    Private WithEvents AccordionControlSeparator3 As DevExpress.XtraBars.Navigation.AccordionControlSeparator
    Friend WithEvents AccordionControlElement42 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement43 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement44 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement45 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement46 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement47 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement48 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement49 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement50 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement51 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement52 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement53 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement54 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement55 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement56 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement57 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement58 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement59 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement60 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement61 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement62 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement63 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement64 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement65 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement66 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement67 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement68 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents XtraTabbedMdiManager1 As DevExpress.XtraTabbedMdi.XtraTabbedMdiManager
End Class
End Namespace
