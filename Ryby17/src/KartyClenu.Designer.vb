<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KartyClenu
    Inherits System.Windows.Forms.Form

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
        Dim LegitimaceLabel As System.Windows.Forms.Label
        Dim TitulPredLabel As System.Windows.Forms.Label
        Dim TitulZaLabel As System.Windows.Forms.Label
        Dim JmenoLabel As System.Windows.Forms.Label
        Dim PrijmeniLabel As System.Windows.Forms.Label
        Dim DatumNarozeniLabel As System.Windows.Forms.Label
        Dim VekLabel As System.Windows.Forms.Label
        Dim ClenOdRokuLabel As System.Windows.Forms.Label
        Dim UliceLabel As System.Windows.Forms.Label
        Dim CPLabel As System.Windows.Forms.Label
        Dim MestoLabel As System.Windows.Forms.Label
        Dim PSCLabel As System.Windows.Forms.Label
        Dim TelefonLabel As System.Windows.Forms.Label
        Dim EmailLabel As System.Windows.Forms.Label
        Dim ListekVydalLabel As System.Windows.Forms.Label
        Dim ListekCisloLabel As System.Windows.Forms.Label
        Dim ListekPlatnostLabel As System.Windows.Forms.Label
        Dim BrigadniVyuzitiLabel As System.Windows.Forms.Label
        Dim StavHodinLabel As System.Windows.Forms.Label
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.KartyClenuDataSet = New Ryby17.KartyClenuDataSet()
        Me.CleniBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CleniTableAdapter = New Ryby17.KartyClenuDataSetTableAdapters.CleniTableAdapter()
        Me.TableAdapterManager = New Ryby17.KartyClenuDataSetTableAdapters.TableAdapterManager()
        Me.BrigadyBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.BrigadyTableAdapter = New Ryby17.KartyClenuDataSetTableAdapters.BrigadyTableAdapter()
        Me.PovolenkyBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PovolenkyTableAdapter = New Ryby17.KartyClenuDataSetTableAdapters.PovolenkyTableAdapter()
        Me.PlatbyBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PlatbyTableAdapter = New Ryby17.KartyClenuDataSetTableAdapters.PlatbyTableAdapter()
        Me.UlovkyBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.UlovkyTableAdapter = New Ryby17.KartyClenuDataSetTableAdapters.UlovkyTableAdapter()
        Me.KarnaOpatreniBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.KarnaOpatreniTableAdapter = New Ryby17.KartyClenuDataSetTableAdapters.KarnaOpatreniTableAdapter()
        Me.VyznamenaniBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.VyznamenaniTableAdapter = New Ryby17.KartyClenuDataSetTableAdapters.VyznamenaniTableAdapter()
        Me.PoznamkyBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PoznamkyTableAdapter = New Ryby17.KartyClenuDataSetTableAdapters.PoznamkyTableAdapter()
        Me.MimoradneUlovkyBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.MimoradneUlovkyTableAdapter = New Ryby17.KartyClenuDataSetTableAdapters.MimoradneUlovkyTableAdapter()
        Me.CleniBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.CleniBindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ObsluhaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltrSmartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltrSmartToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VšechnyKartyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiskToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BrigádníPrůkazToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ČlenskýPrůkazToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ČRSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MRSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NálepkaČlenskéhoPrůkazuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KartaČlenaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdresaNaObálkuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZměnyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VěkovéSkupinyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PřenosNastaveníToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrávoČlenaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BýtInformovánToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BýtVymazánToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KartaČlenaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PovolenkyÚlovkyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZáznamVráceníVýkazuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DalšíVSítiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CisloLegitimaceLabel = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ComboBoxHledejPrijmeni = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ComboBoxHledejCisloLegitimace = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextBoxCtecka = New System.Windows.Forms.TextBox()
        Me.LabelUlozeno = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TitulPredTextBox = New System.Windows.Forms.TextBox()
        Me.TitulZaTextBox = New System.Windows.Forms.TextBox()
        Me.JmenoTextBox = New System.Windows.Forms.TextBox()
        Me.PrijmeniTextBox = New System.Windows.Forms.TextBox()
        Me.DatumNarozeniTextBox = New System.Windows.Forms.TextBox()
        Me.LabelVekClena = New System.Windows.Forms.Label()
        Me.ClenOdRokuTextBox = New System.Windows.Forms.TextBox()
        Me.ZenaCheckBox = New System.Windows.Forms.CheckBox()
        Me.ZnackaCheckBox = New System.Windows.Forms.CheckBox()
        Me.UliceTextBox = New System.Windows.Forms.TextBox()
        Me.CPTextBox = New System.Windows.Forms.TextBox()
        Me.MestoTextBox = New System.Windows.Forms.TextBox()
        Me.PSCTextBox = New System.Windows.Forms.TextBox()
        Me.TelefonTextBox = New System.Windows.Forms.TextBox()
        Me.EmailTextBox = New System.Windows.Forms.TextBox()
        Me.ListekVydalComboBox = New System.Windows.Forms.ComboBox()
        Me.ListekCisloTextBox = New System.Windows.Forms.TextBox()
        Me.ListekPlatnostTextBox = New System.Windows.Forms.TextBox()
        Me.PlatceBrigadCheckBox = New System.Windows.Forms.CheckBox()
        Me.BrigadniVyuzitiTextBox = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Skupina2019ComboBox = New System.Windows.Forms.ComboBox()
        Me.Skupina2020ComboBox = New System.Windows.Forms.ComboBox()
        Me.Skupina2021ComboBox = New System.Windows.Forms.ComboBox()
        Me.Skupina2022ComboBox = New System.Windows.Forms.ComboBox()
        Me.Skupina2023ComboBox = New System.Windows.Forms.ComboBox()
        Me.Skupina2024ComboBox = New System.Windows.Forms.ComboBox()
        Me.Skupina2025ComboBox = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.VekovaSkupina2019ComboBox = New System.Windows.Forms.ComboBox()
        Me.VekovaSkupina2020ComboBox = New System.Windows.Forms.ComboBox()
        Me.VekovaSkupina2021ComboBox = New System.Windows.Forms.ComboBox()
        Me.VekovaSkupina2022ComboBox = New System.Windows.Forms.ComboBox()
        Me.VekovaSkupina2023ComboBox = New System.Windows.Forms.ComboBox()
        Me.VekovaSkupina2024ComboBox = New System.Windows.Forms.ComboBox()
        Me.VekovaSkupina2025ComboBox = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.StavClenstvi2019ComboBox = New System.Windows.Forms.ComboBox()
        Me.StavClenstvi2020ComboBox = New System.Windows.Forms.ComboBox()
        Me.StavClenstvi2021ComboBox = New System.Windows.Forms.ComboBox()
        Me.StavClenstvi2022ComboBox = New System.Windows.Forms.ComboBox()
        Me.StavClenstvi2023ComboBox = New System.Windows.Forms.ComboBox()
        Me.StavClenstvi2024ComboBox = New System.Windows.Forms.ComboBox()
        Me.StavClenstvi2025ComboBox = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.BrigadniOmezeni2019ComboBox = New System.Windows.Forms.ComboBox()
        Me.BrigadniOmezeni2020ComboBox = New System.Windows.Forms.ComboBox()
        Me.BrigadniOmezeni2021ComboBox = New System.Windows.Forms.ComboBox()
        Me.BrigadniOmezeni2022ComboBox = New System.Windows.Forms.ComboBox()
        Me.BrigadniOmezeni2023ComboBox = New System.Windows.Forms.ComboBox()
        Me.BrigadniOmezeni2024ComboBox = New System.Windows.Forms.ComboBox()
        Me.BrigadniOmezeni2025ComboBox = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Znamka2019CheckBox = New System.Windows.Forms.CheckBox()
        Me.Znamka2020CheckBox = New System.Windows.Forms.CheckBox()
        Me.Znamka2021CheckBox = New System.Windows.Forms.CheckBox()
        Me.Znamka2022CheckBox = New System.Windows.Forms.CheckBox()
        Me.Znamka2023CheckBox = New System.Windows.Forms.CheckBox()
        Me.Znamka2024CheckBox = New System.Windows.Forms.CheckBox()
        Me.Znamka2025CheckBox = New System.Windows.Forms.CheckBox()
        Me.UpozorneniTextBox = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblBrigady2019 = New System.Windows.Forms.Label()
        Me.lblBrigady2020 = New System.Windows.Forms.Label()
        Me.lblBrigady2021 = New System.Windows.Forms.Label()
        Me.lblBrigady2022 = New System.Windows.Forms.Label()
        Me.lblBrigady2023 = New System.Windows.Forms.Label()
        Me.lblBrigady2024 = New System.Windows.Forms.Label()
        Me.lblBrigady2025 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblNevraceneSumare2019 = New System.Windows.Forms.Label()
        Me.lblNevraceneSumare2020 = New System.Windows.Forms.Label()
        Me.lblNevraceneSumare2021 = New System.Windows.Forms.Label()
        Me.lblNevraceneSumare2022 = New System.Windows.Forms.Label()
        Me.lblNevraceneSumare2023 = New System.Windows.Forms.Label()
        Me.lblNevraceneSumare2024 = New System.Windows.Forms.Label()
        Me.lblNevraceneSumare2025 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.lblUlovky2019 = New System.Windows.Forms.Label()
        Me.lblUlovky2020 = New System.Windows.Forms.Label()
        Me.lblUlovky2021 = New System.Windows.Forms.Label()
        Me.lblUlovky2022 = New System.Windows.Forms.Label()
        Me.lblUlovky2023 = New System.Windows.Forms.Label()
        Me.lblUlovky2024 = New System.Windows.Forms.Label()
        Me.lblUlovky2025 = New System.Windows.Forms.Label()
        Me.GDPRCheckBox = New System.Windows.Forms.CheckBox()
        Me.GDPRplusCheckBox = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LabelCelkemHodin = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LabelPovinnost = New System.Windows.Forms.Label()
        Me.LabelStav = New System.Windows.Forms.Label()
        Me.HodinyDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DatumDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FormaPlneniDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MistoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PraceDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KontrolovalDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BrigadyDataGridView = New System.Windows.Forms.DataGridView()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.KuponDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DatumVydaniDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PlatnostOdDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PlatnostDoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PovolenkuVydalDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VracenoDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.PovolenkyDataGridView = New System.Windows.Forms.DataGridView()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LabelPrijem = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LabelVydej = New System.Windows.Forms.Label()
        Me.DatumDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TextPopis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CastkaPrijemDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CastkaVydejDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hotovost = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.PlatbyDataGridView = New System.Windows.Forms.DataGridView()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LabelCelkemDochazky = New System.Windows.Forms.Label()
        Me.LabelCelkemKS = New System.Windows.Forms.Label()
        Me.LabelCelkemKG = New System.Windows.Forms.Label()
        Me.RevirDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PodrevirDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KuponDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DochazkyDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CelkemKSDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CelkemKGDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UlovkyDataGridView = New System.Windows.Forms.DataGridView()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.RybaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HmotnostDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DelkaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.RevirDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DatumDataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MimoradneUlovkyDataGridView = New System.Windows.Forms.DataGridView()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.DatumDataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PlatiDoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OpatreniDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KarnaOpatreniDataGridView = New System.Windows.Forms.DataGridView()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.DatumDataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VyznamenaniDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DuvodDataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VyznamenaniDataGridView = New System.Windows.Forms.DataGridView()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.DatumDataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PoznamkaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PoznamkyDataGridView = New System.Windows.Forms.DataGridView()
        Me.Rok = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Skupina = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VekovaSkupina = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StavClenstvi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BrigadniOmezeni = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClenskaZnamka = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Brigady = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NevraceneVykazy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ulovky = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewStaraData = New System.Windows.Forms.DataGridView()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ButtonData = New System.Windows.Forms.Button()
        LegitimaceLabel = New System.Windows.Forms.Label()
        TitulPredLabel = New System.Windows.Forms.Label()
        TitulZaLabel = New System.Windows.Forms.Label()
        JmenoLabel = New System.Windows.Forms.Label()
        PrijmeniLabel = New System.Windows.Forms.Label()
        DatumNarozeniLabel = New System.Windows.Forms.Label()
        VekLabel = New System.Windows.Forms.Label()
        ClenOdRokuLabel = New System.Windows.Forms.Label()
        UliceLabel = New System.Windows.Forms.Label()
        CPLabel = New System.Windows.Forms.Label()
        MestoLabel = New System.Windows.Forms.Label()
        PSCLabel = New System.Windows.Forms.Label()
        TelefonLabel = New System.Windows.Forms.Label()
        EmailLabel = New System.Windows.Forms.Label()
        ListekVydalLabel = New System.Windows.Forms.Label()
        ListekCisloLabel = New System.Windows.Forms.Label()
        ListekPlatnostLabel = New System.Windows.Forms.Label()
        BrigadniVyuzitiLabel = New System.Windows.Forms.Label()
        StavHodinLabel = New System.Windows.Forms.Label()
        CType(Me.KartyClenuDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CleniBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BrigadyBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PovolenkyBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlatbyBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UlovkyBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KarnaOpatreniBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VyznamenaniBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PoznamkyBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MimoradneUlovkyBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CleniBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CleniBindingNavigator.SuspendLayout()
        CType(Me.BrigadyDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PovolenkyDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlatbyDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UlovkyDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MimoradneUlovkyDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KarnaOpatreniDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VyznamenaniDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PoznamkyDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewStaraData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'KartyClenuDataSet
        '
        Me.KartyClenuDataSet.DataSetName = "KartyClenuDataSet"
        Me.KartyClenuDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'CleniBindingSource
        '
        Me.CleniBindingSource.DataMember = "Cleni"
        Me.CleniBindingSource.DataSource = Me.KartyClenuDataSet
        '
        'CleniTableAdapter
        '
        Me.CleniTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.BrigadyTableAdapter = Me.BrigadyTableAdapter
        Me.TableAdapterManager.CleniTableAdapter = Me.CleniTableAdapter
        Me.TableAdapterManager.KarnaOpatreniTableAdapter = Me.KarnaOpatreniTableAdapter
        Me.TableAdapterManager.MimoradneUlovkyTableAdapter = Me.MimoradneUlovkyTableAdapter
        Me.TableAdapterManager.PlatbyTableAdapter = Me.PlatbyTableAdapter
        Me.TableAdapterManager.PovolenkyTableAdapter = Me.PovolenkyTableAdapter
        Me.TableAdapterManager.PoznamkyTableAdapter = Me.PoznamkyTableAdapter
        Me.TableAdapterManager.UlovkyTableAdapter = Me.UlovkyTableAdapter
        Me.TableAdapterManager.UpdateOrder = Ryby17.KartyClenuDataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        Me.TableAdapterManager.VyznamenaniTableAdapter = Me.VyznamenaniTableAdapter
        '
        'CleniBindingNavigator
        '
        Me.CleniBindingNavigator.AddNewItem = Nothing
        Me.CleniBindingNavigator.BindingSource = Me.CleniBindingSource
        Me.CleniBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.CleniBindingNavigator.CountItemFormat = "z {0}"
        Me.CleniBindingNavigator.DeleteItem = Nothing
        Me.CleniBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.CleniBindingNavigatorSaveItem})
        Me.CleniBindingNavigator.Location = New System.Drawing.Point(0, 29)
        Me.CleniBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.CleniBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.CleniBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.CleniBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.CleniBindingNavigator.Name = "CleniBindingNavigator"
        Me.CleniBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        Me.CleniBindingNavigator.Size = New System.Drawing.Size(1040, 25)
        Me.CleniBindingNavigator.TabIndex = 1
        Me.CleniBindingNavigator.Text = "BindingNavigator1"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem.Text = "|<"
        Me.BindingNavigatorMoveFirstItem.ToolTipText = "První"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "<"
        Me.BindingNavigatorMovePreviousItem.ToolTipText = "Předchozí"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 23)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Pořadí karty"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(35, 22)
        Me.BindingNavigatorCountItem.Text = "z {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Počet karet"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem.Text = ">"
        Me.BindingNavigatorMoveNextItem.ToolTipText = "Další"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem.Text = ">|"
        Me.BindingNavigatorMoveLastItem.ToolTipText = "Poslední"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(60, 22)
        Me.BindingNavigatorAddNewItem.Text = "Nová karta"
        Me.BindingNavigatorAddNewItem.ToolTipText = "Založit novou kartu člena"
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(60, 22)
        Me.BindingNavigatorDeleteItem.Text = "Odstranit"
        Me.BindingNavigatorDeleteItem.ToolTipText = "Odstranit kartu člena"
        '
        'CleniBindingNavigatorSaveItem
        '
        Me.CleniBindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.CleniBindingNavigatorSaveItem.Name = "CleniBindingNavigatorSaveItem"
        Me.CleniBindingNavigatorSaveItem.RightToLeftAutoMirrorImage = True
        Me.CleniBindingNavigatorSaveItem.Size = New System.Drawing.Size(60, 22)
        Me.CleniBindingNavigatorSaveItem.Text = "Uložit"
        Me.CleniBindingNavigatorSaveItem.ToolTipText = "Uložit karty členů"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ObsluhaToolStripMenuItem, Me.FiltrSmartToolStripMenuItem, Me.TiskToolStripMenuItem, Me.ZměnyToolStripMenuItem, Me.PrávoČlenaToolStripMenuItem, Me.ZáznamVráceníVýkazuToolStripMenuItem, Me.DalšíVSítiToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1040, 29)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ObsluhaToolStripMenuItem
        '
        Me.ObsluhaToolStripMenuItem.Name = "ObsluhaToolStripMenuItem"
        Me.ObsluhaToolStripMenuItem.Size = New System.Drawing.Size(90, 25)
        Me.ObsluhaToolStripMenuItem.Text = "Obsluha"
        '
        'FiltrSmartToolStripMenuItem
        '
        Me.FiltrSmartToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FiltrSmartToolStripMenuItem1, Me.VšechnyKartyToolStripMenuItem})
        Me.FiltrSmartToolStripMenuItem.Name = "FiltrSmartToolStripMenuItem"
        Me.FiltrSmartToolStripMenuItem.Size = New System.Drawing.Size(70, 25)
        Me.FiltrSmartToolStripMenuItem.Text = "Filtr"
        '
        'FiltrSmartToolStripMenuItem1
        '
        Me.FiltrSmartToolStripMenuItem1.Name = "FiltrSmartToolStripMenuItem1"
        Me.FiltrSmartToolStripMenuItem1.Size = New System.Drawing.Size(260, 26)
        Me.FiltrSmartToolStripMenuItem1.Text = "Filtr smart"
        '
        'VšechnyKartyToolStripMenuItem
        '
        Me.VšechnyKartyToolStripMenuItem.Name = "VšechnyKartyToolStripMenuItem"
        Me.VšechnyKartyToolStripMenuItem.Size = New System.Drawing.Size(260, 26)
        Me.VšechnyKartyToolStripMenuItem.Text = "Všechny karty"
        '
        'TiskToolStripMenuItem
        '
        Me.TiskToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BrigádníPrůkazToolStripMenuItem, Me.ČlenskýPrůkazToolStripMenuItem, Me.NálepkaČlenskéhoPrůkazuToolStripMenuItem, Me.KartaČlenaToolStripMenuItem, Me.AdresaNaObálkuToolStripMenuItem})
        Me.TiskToolStripMenuItem.Name = "TiskToolStripMenuItem"
        Me.TiskToolStripMenuItem.Size = New System.Drawing.Size(60, 25)
        Me.TiskToolStripMenuItem.Text = "Tisk"
        '
        'BrigádníPrůkazToolStripMenuItem
        '
        Me.BrigádníPrůkazToolStripMenuItem.Name = "BrigádníPrůkazToolStripMenuItem"
        Me.BrigádníPrůkazToolStripMenuItem.Size = New System.Drawing.Size(260, 26)
        Me.BrigádníPrůkazToolStripMenuItem.Text = "Brigádní průkaz"
        '
        'ČlenskýPrůkazToolStripMenuItem
        '
        Me.ČlenskýPrůkazToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ČRSToolStripMenuItem, Me.MRSToolStripMenuItem})
        Me.ČlenskýPrůkazToolStripMenuItem.Name = "ČlenskýPrůkazToolStripMenuItem"
        Me.ČlenskýPrůkazToolStripMenuItem.Size = New System.Drawing.Size(260, 26)
        Me.ČlenskýPrůkazToolStripMenuItem.Text = "Členský průkaz"
        '
        'ČRSToolStripMenuItem
        '
        Me.ČRSToolStripMenuItem.Name = "ČRSToolStripMenuItem"
        Me.ČRSToolStripMenuItem.Size = New System.Drawing.Size(260, 26)
        Me.ČRSToolStripMenuItem.Text = "ČRS"
        '
        'MRSToolStripMenuItem
        '
        Me.MRSToolStripMenuItem.Name = "MRSToolStripMenuItem"
        Me.MRSToolStripMenuItem.Size = New System.Drawing.Size(260, 26)
        Me.MRSToolStripMenuItem.Text = "MRS"
        '
        'NálepkaČlenskéhoPrůkazuToolStripMenuItem
        '
        Me.NálepkaČlenskéhoPrůkazuToolStripMenuItem.Name = "NálepkaČlenskéhoPrůkazuToolStripMenuItem"
        Me.NálepkaČlenskéhoPrůkazuToolStripMenuItem.Size = New System.Drawing.Size(260, 26)
        Me.NálepkaČlenskéhoPrůkazuToolStripMenuItem.Text = "Nálepka členského průkazu"
        '
        'KartaČlenaToolStripMenuItem
        '
        Me.KartaČlenaToolStripMenuItem.Name = "KartaČlenaToolStripMenuItem"
        Me.KartaČlenaToolStripMenuItem.Size = New System.Drawing.Size(260, 26)
        Me.KartaČlenaToolStripMenuItem.Text = "Karta člena"
        '
        'AdresaNaObálkuToolStripMenuItem
        '
        Me.AdresaNaObálkuToolStripMenuItem.Name = "AdresaNaObálkuToolStripMenuItem"
        Me.AdresaNaObálkuToolStripMenuItem.Size = New System.Drawing.Size(260, 26)
        Me.AdresaNaObálkuToolStripMenuItem.Text = "Adresa na obálku"
        '
        'ZměnyToolStripMenuItem
        '
        Me.ZměnyToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VěkovéSkupinyToolStripMenuItem1, Me.PřenosNastaveníToolStripMenuItem1})
        Me.ZměnyToolStripMenuItem.Name = "ZměnyToolStripMenuItem"
        Me.ZměnyToolStripMenuItem.Size = New System.Drawing.Size(70, 25)
        Me.ZměnyToolStripMenuItem.Text = "Změny"
        '
        'VěkovéSkupinyToolStripMenuItem1
        '
        Me.VěkovéSkupinyToolStripMenuItem1.Name = "VěkovéSkupinyToolStripMenuItem1"
        Me.VěkovéSkupinyToolStripMenuItem1.Size = New System.Drawing.Size(260, 26)
        Me.VěkovéSkupinyToolStripMenuItem1.Text = "Věkové skupiny"
        '
        'PřenosNastaveníToolStripMenuItem1
        '
        Me.PřenosNastaveníToolStripMenuItem1.Name = "PřenosNastaveníToolStripMenuItem1"
        Me.PřenosNastaveníToolStripMenuItem1.Size = New System.Drawing.Size(260, 26)
        Me.PřenosNastaveníToolStripMenuItem1.Text = "Přenos nastavení"
        '
        'PrávoČlenaToolStripMenuItem
        '
        Me.PrávoČlenaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BýtInformovánToolStripMenuItem, Me.BýtVymazánToolStripMenuItem})
        Me.PrávoČlenaToolStripMenuItem.Name = "PrávoČlenaToolStripMenuItem"
        Me.PrávoČlenaToolStripMenuItem.Size = New System.Drawing.Size(130, 25)
        Me.PrávoČlenaToolStripMenuItem.Text = "Právo člena"
        '
        'BýtInformovánToolStripMenuItem
        '
        Me.BýtInformovánToolStripMenuItem.Name = "BýtInformovánToolStripMenuItem"
        Me.BýtInformovánToolStripMenuItem.Size = New System.Drawing.Size(260, 26)
        Me.BýtInformovánToolStripMenuItem.Text = "Být informován"
        '
        'BýtVymazánToolStripMenuItem
        '
        Me.BýtVymazánToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KartaČlenaToolStripMenuItem1, Me.PovolenkyÚlovkyToolStripMenuItem})
        Me.BýtVymazánToolStripMenuItem.Name = "BýtVymazánToolStripMenuItem"
        Me.BýtVymazánToolStripMenuItem.Size = New System.Drawing.Size(260, 26)
        Me.BýtVymazánToolStripMenuItem.Text = "Být vymazán"
        '
        'KartaČlenaToolStripMenuItem1
        '
        Me.KartaČlenaToolStripMenuItem1.Name = "KartaČlenaToolStripMenuItem1"
        Me.KartaČlenaToolStripMenuItem1.Size = New System.Drawing.Size(260, 26)
        Me.KartaČlenaToolStripMenuItem1.Text = "Karta člena"
        '
        'PovolenkyÚlovkyToolStripMenuItem
        '
        Me.PovolenkyÚlovkyToolStripMenuItem.Name = "PovolenkyÚlovkyToolStripMenuItem"
        Me.PovolenkyÚlovkyToolStripMenuItem.Size = New System.Drawing.Size(260, 26)
        Me.PovolenkyÚlovkyToolStripMenuItem.Text = "Povolenky a úlovky"
        '
        'ZáznamVráceníVýkazuToolStripMenuItem
        '
        Me.ZáznamVráceníVýkazuToolStripMenuItem.Name = "ZáznamVráceníVýkazuToolStripMenuItem"
        Me.ZáznamVráceníVýkazuToolStripMenuItem.Size = New System.Drawing.Size(230, 25)
        Me.ZáznamVráceníVýkazuToolStripMenuItem.Text = "Záznam vrácení výkazu"
        '
        'DalšíVSítiToolStripMenuItem
        '
        Me.DalšíVSítiToolStripMenuItem.Name = "DalšíVSítiToolStripMenuItem"
        Me.DalšíVSítiToolStripMenuItem.Size = New System.Drawing.Size(140, 25)
        Me.DalšíVSítiToolStripMenuItem.Text = "Další v síti"
        '
        'CisloLegitimaceLabel
        '
        Me.CisloLegitimaceLabel.BackColor = System.Drawing.Color.LightYellow
        Me.CisloLegitimaceLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CisloLegitimaceLabel.Cursor = System.Windows.Forms.Cursors.Hand
        ' Bindings use DataBindings.Add(..., True, OnPropertyChanged): Mono ignores the formattingEnabled
        ' argument of New Binding and its ContainerControl.Validate does nothing, so a value still in the
        ' focused control would not reach the row before a save. DatumNarozeni stays OnValidation, because
        ' an emptied date would be parsed as 1.1.0001 on every move to a card without a birth date.
        Me.CisloLegitimaceLabel.DataBindings.Add("Text", Me.CleniBindingSource, "Legitimace", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.CisloLegitimaceLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CisloLegitimaceLabel.Location = New System.Drawing.Point(105, 58)
        Me.CisloLegitimaceLabel.Name = "CisloLegitimaceLabel"
        Me.CisloLegitimaceLabel.Size = New System.Drawing.Size(100, 32)
        Me.CisloLegitimaceLabel.TabIndex = 2
        Me.CisloLegitimaceLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LegitimaceLabel
        '
        LegitimaceLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        LegitimaceLabel.Location = New System.Drawing.Point(8, 64)
        LegitimaceLabel.Name = "LegitimaceLabel"
        LegitimaceLabel.Size = New System.Drawing.Size(95, 22)
        LegitimaceLabel.TabIndex = 3
        LegitimaceLabel.Text = "Legitimace"
        LegitimaceLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label20.Location = New System.Drawing.Point(212, 64)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(128, 22)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "Hledat příjmení"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxHledejPrijmeni
        '
        Me.ComboBoxHledejPrijmeni.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ComboBoxHledejPrijmeni.FormattingEnabled = True
        Me.ComboBoxHledejPrijmeni.Location = New System.Drawing.Point(342, 61)
        Me.ComboBoxHledejPrijmeni.Name = "ComboBoxHledejPrijmeni"
        Me.ComboBoxHledejPrijmeni.Size = New System.Drawing.Size(170, 28)
        Me.ComboBoxHledejPrijmeni.TabIndex = 5
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label21.Location = New System.Drawing.Point(515, 64)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(138, 22)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = "Hledat legitimaci"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ComboBoxHledejCisloLegitimace
        '
        Me.ComboBoxHledejCisloLegitimace.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ComboBoxHledejCisloLegitimace.FormattingEnabled = True
        Me.ComboBoxHledejCisloLegitimace.Location = New System.Drawing.Point(655, 61)
        Me.ComboBoxHledejCisloLegitimace.Name = "ComboBoxHledejCisloLegitimace"
        Me.ComboBoxHledejCisloLegitimace.Size = New System.Drawing.Size(100, 28)
        Me.ComboBoxHledejCisloLegitimace.TabIndex = 7
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label22.Location = New System.Drawing.Point(760, 64)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(65, 22)
        Me.Label22.TabIndex = 8
        Me.Label22.Text = "Čtečka"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxCtecka
        '
        Me.TextBoxCtecka.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TextBoxCtecka.Location = New System.Drawing.Point(827, 61)
        Me.TextBoxCtecka.Name = "TextBoxCtecka"
        Me.TextBoxCtecka.Size = New System.Drawing.Size(105, 26)
        Me.TextBoxCtecka.TabIndex = 9
        '
        'LabelUlozeno
        '
        Me.LabelUlozeno.BackColor = System.Drawing.Color.Lime
        Me.LabelUlozeno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelUlozeno.Location = New System.Drawing.Point(940, 62)
        Me.LabelUlozeno.Name = "LabelUlozeno"
        Me.LabelUlozeno.Size = New System.Drawing.Size(90, 24)
        Me.LabelUlozeno.TabIndex = 10
        Me.LabelUlozeno.Text = "Uloženo!"
        Me.LabelUlozeno.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelUlozeno.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Location = New System.Drawing.Point(0, 96)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Padding = New System.Drawing.Point(3, 3)
        Me.TabControl1.Size = New System.Drawing.Size(1040, 654)
        Me.TabControl1.TabIndex = 11
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox8)
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.ButtonData)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1032, 621)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Karta člena"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(TitulPredLabel)
        Me.GroupBox1.Controls.Add(Me.TitulPredTextBox)
        Me.GroupBox1.Controls.Add(TitulZaLabel)
        Me.GroupBox1.Controls.Add(Me.TitulZaTextBox)
        Me.GroupBox1.Controls.Add(JmenoLabel)
        Me.GroupBox1.Controls.Add(Me.JmenoTextBox)
        Me.GroupBox1.Controls.Add(PrijmeniLabel)
        Me.GroupBox1.Controls.Add(Me.PrijmeniTextBox)
        Me.GroupBox1.Controls.Add(DatumNarozeniLabel)
        Me.GroupBox1.Controls.Add(Me.DatumNarozeniTextBox)
        Me.GroupBox1.Controls.Add(VekLabel)
        Me.GroupBox1.Controls.Add(Me.LabelVekClena)
        Me.GroupBox1.Controls.Add(ClenOdRokuLabel)
        Me.GroupBox1.Controls.Add(Me.ClenOdRokuTextBox)
        Me.GroupBox1.Controls.Add(Me.ZenaCheckBox)
        Me.GroupBox1.Controls.Add(Me.ZnackaCheckBox)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(340, 195)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Člen"
        '
        'TitulPredLabel
        '
        TitulPredLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        TitulPredLabel.Location = New System.Drawing.Point(10, 27)
        TitulPredLabel.Name = "TitulPredLabel"
        TitulPredLabel.Size = New System.Drawing.Size(95, 22)
        TitulPredLabel.TabIndex = 0
        TitulPredLabel.Text = "Titul před"
        '
        'TitulPredTextBox
        '
        Me.TitulPredTextBox.DataBindings.Add("Text", Me.CleniBindingSource, "TitulPred", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.TitulPredTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TitulPredTextBox.Location = New System.Drawing.Point(105, 24)
        Me.TitulPredTextBox.MaxLength = 10
        Me.TitulPredTextBox.Name = "TitulPredTextBox"
        Me.TitulPredTextBox.Size = New System.Drawing.Size(70, 26)
        Me.TitulPredTextBox.TabIndex = 1
        Me.TitulPredTextBox.Tag = "10"
        '
        'TitulZaLabel
        '
        TitulZaLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        TitulZaLabel.Location = New System.Drawing.Point(183, 27)
        TitulZaLabel.Name = "TitulZaLabel"
        TitulZaLabel.Size = New System.Drawing.Size(70, 22)
        TitulZaLabel.TabIndex = 2
        TitulZaLabel.Text = "Titul za"
        '
        'TitulZaTextBox
        '
        Me.TitulZaTextBox.DataBindings.Add("Text", Me.CleniBindingSource, "TitulZa", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.TitulZaTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TitulZaTextBox.Location = New System.Drawing.Point(255, 24)
        Me.TitulZaTextBox.MaxLength = 10
        Me.TitulZaTextBox.Name = "TitulZaTextBox"
        Me.TitulZaTextBox.Size = New System.Drawing.Size(75, 26)
        Me.TitulZaTextBox.TabIndex = 3
        Me.TitulZaTextBox.Tag = "13"
        '
        'JmenoLabel
        '
        JmenoLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        JmenoLabel.Location = New System.Drawing.Point(10, 59)
        JmenoLabel.Name = "JmenoLabel"
        JmenoLabel.Size = New System.Drawing.Size(95, 22)
        JmenoLabel.TabIndex = 4
        JmenoLabel.Text = "Jméno"
        '
        'JmenoTextBox
        '
        Me.JmenoTextBox.DataBindings.Add("Text", Me.CleniBindingSource, "Jmeno", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.JmenoTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.JmenoTextBox.Location = New System.Drawing.Point(105, 56)
        Me.JmenoTextBox.MaxLength = 25
        Me.JmenoTextBox.Name = "JmenoTextBox"
        Me.JmenoTextBox.Size = New System.Drawing.Size(225, 26)
        Me.JmenoTextBox.TabIndex = 5
        Me.JmenoTextBox.Tag = "11"
        '
        'PrijmeniLabel
        '
        PrijmeniLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        PrijmeniLabel.Location = New System.Drawing.Point(10, 91)
        PrijmeniLabel.Name = "PrijmeniLabel"
        PrijmeniLabel.Size = New System.Drawing.Size(95, 22)
        PrijmeniLabel.TabIndex = 6
        PrijmeniLabel.Text = "Příjmení"
        '
        'PrijmeniTextBox
        '
        Me.PrijmeniTextBox.DataBindings.Add("Text", Me.CleniBindingSource, "Prijmeni", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.PrijmeniTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PrijmeniTextBox.Location = New System.Drawing.Point(105, 88)
        Me.PrijmeniTextBox.MaxLength = 25
        Me.PrijmeniTextBox.Name = "PrijmeniTextBox"
        Me.PrijmeniTextBox.Size = New System.Drawing.Size(225, 26)
        Me.PrijmeniTextBox.TabIndex = 7
        Me.PrijmeniTextBox.Tag = "12"
        '
        'DatumNarozeniLabel
        '
        DatumNarozeniLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DatumNarozeniLabel.Location = New System.Drawing.Point(10, 123)
        DatumNarozeniLabel.Name = "DatumNarozeniLabel"
        DatumNarozeniLabel.Size = New System.Drawing.Size(95, 22)
        DatumNarozeniLabel.TabIndex = 8
        DatumNarozeniLabel.Text = "Narozen(a)"
        '
        'DatumNarozeniTextBox
        '
        Me.DatumNarozeniTextBox.DataBindings.Add("Text", Me.CleniBindingSource, "DatumNarozeni", True, System.Windows.Forms.DataSourceUpdateMode.OnValidation, Nothing, "d")
        Me.DatumNarozeniTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DatumNarozeniTextBox.Location = New System.Drawing.Point(105, 120)
        Me.DatumNarozeniTextBox.Name = "DatumNarozeniTextBox"
        Me.DatumNarozeniTextBox.Size = New System.Drawing.Size(105, 26)
        Me.DatumNarozeniTextBox.TabIndex = 9
        Me.DatumNarozeniTextBox.Tag = "14"
        '
        'VekLabel
        '
        VekLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        VekLabel.Location = New System.Drawing.Point(215, 123)
        VekLabel.Name = "VekLabel"
        VekLabel.Size = New System.Drawing.Size(40, 22)
        VekLabel.TabIndex = 10
        VekLabel.Text = "Věk"
        '
        'LabelVekClena
        '
        Me.LabelVekClena.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelVekClena.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelVekClena.Location = New System.Drawing.Point(260, 121)
        Me.LabelVekClena.Name = "LabelVekClena"
        Me.LabelVekClena.Size = New System.Drawing.Size(70, 24)
        Me.LabelVekClena.TabIndex = 11
        Me.LabelVekClena.Text = ""
        Me.LabelVekClena.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ClenOdRokuLabel
        '
        ClenOdRokuLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ClenOdRokuLabel.Location = New System.Drawing.Point(10, 155)
        ClenOdRokuLabel.Name = "ClenOdRokuLabel"
        ClenOdRokuLabel.Size = New System.Drawing.Size(95, 22)
        ClenOdRokuLabel.TabIndex = 12
        ClenOdRokuLabel.Text = "Členem od"
        '
        'ClenOdRokuTextBox
        '
        Me.ClenOdRokuTextBox.DataBindings.Add("Text", Me.CleniBindingSource, "ClenOdRoku", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.ClenOdRokuTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ClenOdRokuTextBox.Location = New System.Drawing.Point(105, 152)
        Me.ClenOdRokuTextBox.MaxLength = 4
        Me.ClenOdRokuTextBox.Name = "ClenOdRokuTextBox"
        Me.ClenOdRokuTextBox.Size = New System.Drawing.Size(60, 26)
        Me.ClenOdRokuTextBox.TabIndex = 13
        Me.ClenOdRokuTextBox.Tag = "15"
        '
        'ZenaCheckBox
        '
        Me.ZenaCheckBox.DataBindings.Add("Checked", Me.CleniBindingSource, "Zena", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.ZenaCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ZenaCheckBox.Location = New System.Drawing.Point(175, 152)
        Me.ZenaCheckBox.Name = "ZenaCheckBox"
        Me.ZenaCheckBox.Size = New System.Drawing.Size(70, 26)
        Me.ZenaCheckBox.TabIndex = 14
        Me.ZenaCheckBox.Text = "Žena"
        Me.ZenaCheckBox.UseVisualStyleBackColor = True
        '
        'ZnackaCheckBox
        '
        Me.ZnackaCheckBox.DataBindings.Add("Checked", Me.CleniBindingSource, "Znacka", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.ZnackaCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ZnackaCheckBox.Location = New System.Drawing.Point(248, 152)
        Me.ZnackaCheckBox.Name = "ZnackaCheckBox"
        Me.ZnackaCheckBox.Size = New System.Drawing.Size(85, 26)
        Me.ZnackaCheckBox.TabIndex = 15
        Me.ZnackaCheckBox.Text = "Značka"
        Me.ZnackaCheckBox.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(UliceLabel)
        Me.GroupBox2.Controls.Add(Me.UliceTextBox)
        Me.GroupBox2.Controls.Add(CPLabel)
        Me.GroupBox2.Controls.Add(Me.CPTextBox)
        Me.GroupBox2.Controls.Add(MestoLabel)
        Me.GroupBox2.Controls.Add(Me.MestoTextBox)
        Me.GroupBox2.Controls.Add(PSCLabel)
        Me.GroupBox2.Controls.Add(Me.PSCTextBox)
        Me.GroupBox2.Controls.Add(TelefonLabel)
        Me.GroupBox2.Controls.Add(Me.TelefonTextBox)
        Me.GroupBox2.Controls.Add(EmailLabel)
        Me.GroupBox2.Controls.Add(Me.EmailTextBox)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(352, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(350, 195)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Adresa a kontakt"
        '
        'UliceLabel
        '
        UliceLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        UliceLabel.Location = New System.Drawing.Point(10, 27)
        UliceLabel.Name = "UliceLabel"
        UliceLabel.Size = New System.Drawing.Size(70, 22)
        UliceLabel.TabIndex = 0
        UliceLabel.Text = "Ulice"
        '
        'UliceTextBox
        '
        Me.UliceTextBox.DataBindings.Add("Text", Me.CleniBindingSource, "Ulice", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.UliceTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UliceTextBox.Location = New System.Drawing.Point(80, 24)
        Me.UliceTextBox.MaxLength = 30
        Me.UliceTextBox.Name = "UliceTextBox"
        Me.UliceTextBox.Size = New System.Drawing.Size(165, 26)
        Me.UliceTextBox.TabIndex = 1
        Me.UliceTextBox.Tag = "16"
        '
        'CPLabel
        '
        CPLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        CPLabel.Location = New System.Drawing.Point(250, 27)
        CPLabel.Name = "CPLabel"
        CPLabel.Size = New System.Drawing.Size(40, 22)
        CPLabel.TabIndex = 2
        CPLabel.Text = "č.p."
        '
        'CPTextBox
        '
        Me.CPTextBox.DataBindings.Add("Text", Me.CleniBindingSource, "CP", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.CPTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.CPTextBox.Location = New System.Drawing.Point(290, 24)
        Me.CPTextBox.MaxLength = 10
        Me.CPTextBox.Name = "CPTextBox"
        Me.CPTextBox.Size = New System.Drawing.Size(50, 26)
        Me.CPTextBox.TabIndex = 3
        Me.CPTextBox.Tag = "17"
        '
        'MestoLabel
        '
        MestoLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        MestoLabel.Location = New System.Drawing.Point(10, 59)
        MestoLabel.Name = "MestoLabel"
        MestoLabel.Size = New System.Drawing.Size(70, 22)
        MestoLabel.TabIndex = 4
        MestoLabel.Text = "Obec"
        '
        'MestoTextBox
        '
        Me.MestoTextBox.DataBindings.Add("Text", Me.CleniBindingSource, "Mesto", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.MestoTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.MestoTextBox.Location = New System.Drawing.Point(80, 56)
        Me.MestoTextBox.MaxLength = 30
        Me.MestoTextBox.Name = "MestoTextBox"
        Me.MestoTextBox.Size = New System.Drawing.Size(165, 26)
        Me.MestoTextBox.TabIndex = 5
        Me.MestoTextBox.Tag = "18"
        '
        'PSCLabel
        '
        PSCLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        PSCLabel.Location = New System.Drawing.Point(250, 59)
        PSCLabel.Name = "PSCLabel"
        PSCLabel.Size = New System.Drawing.Size(40, 22)
        PSCLabel.TabIndex = 6
        PSCLabel.Text = "PSČ"
        '
        'PSCTextBox
        '
        Me.PSCTextBox.DataBindings.Add("Text", Me.CleniBindingSource, "PSC", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.PSCTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PSCTextBox.Location = New System.Drawing.Point(290, 56)
        Me.PSCTextBox.MaxLength = 5
        Me.PSCTextBox.Name = "PSCTextBox"
        Me.PSCTextBox.Size = New System.Drawing.Size(50, 26)
        Me.PSCTextBox.TabIndex = 7
        Me.PSCTextBox.Tag = "19"
        '
        'TelefonLabel
        '
        TelefonLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        TelefonLabel.Location = New System.Drawing.Point(10, 91)
        TelefonLabel.Name = "TelefonLabel"
        TelefonLabel.Size = New System.Drawing.Size(70, 22)
        TelefonLabel.TabIndex = 8
        TelefonLabel.Text = "Telefon"
        '
        'TelefonTextBox
        '
        Me.TelefonTextBox.DataBindings.Add("Text", Me.CleniBindingSource, "Telefon", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.TelefonTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TelefonTextBox.Location = New System.Drawing.Point(80, 88)
        Me.TelefonTextBox.MaxLength = 30
        Me.TelefonTextBox.Name = "TelefonTextBox"
        Me.TelefonTextBox.Size = New System.Drawing.Size(260, 26)
        Me.TelefonTextBox.TabIndex = 9
        Me.TelefonTextBox.Tag = "20"
        '
        'EmailLabel
        '
        EmailLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        EmailLabel.Location = New System.Drawing.Point(10, 123)
        EmailLabel.Name = "EmailLabel"
        EmailLabel.Size = New System.Drawing.Size(70, 22)
        EmailLabel.TabIndex = 10
        EmailLabel.Text = "E-mail"
        '
        'EmailTextBox
        '
        Me.EmailTextBox.DataBindings.Add("Text", Me.CleniBindingSource, "Email", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.EmailTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.EmailTextBox.Location = New System.Drawing.Point(80, 120)
        Me.EmailTextBox.MaxLength = 30
        Me.EmailTextBox.Name = "EmailTextBox"
        Me.EmailTextBox.Size = New System.Drawing.Size(260, 26)
        Me.EmailTextBox.TabIndex = 11
        Me.EmailTextBox.Tag = "21"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(ListekVydalLabel)
        Me.GroupBox3.Controls.Add(Me.ListekVydalComboBox)
        Me.GroupBox3.Controls.Add(ListekCisloLabel)
        Me.GroupBox3.Controls.Add(Me.ListekCisloTextBox)
        Me.GroupBox3.Controls.Add(ListekPlatnostLabel)
        Me.GroupBox3.Controls.Add(Me.ListekPlatnostTextBox)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(708, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(200, 195)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Rybářský lístek"
        '
        'ListekVydalLabel
        '
        ListekVydalLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ListekVydalLabel.Location = New System.Drawing.Point(10, 27)
        ListekVydalLabel.Name = "ListekVydalLabel"
        ListekVydalLabel.Size = New System.Drawing.Size(180, 22)
        ListekVydalLabel.TabIndex = 0
        ListekVydalLabel.Text = "Vydal"
        '
        'ListekVydalComboBox
        '
        Me.ListekVydalComboBox.DataBindings.Add("Text", Me.CleniBindingSource, "ListekVydal", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.ListekVydalComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ListekVydalComboBox.FormattingEnabled = True
        Me.ListekVydalComboBox.Location = New System.Drawing.Point(10, 51)
        Me.ListekVydalComboBox.MaxLength = 50
        Me.ListekVydalComboBox.Name = "ListekVydalComboBox"
        Me.ListekVydalComboBox.Size = New System.Drawing.Size(180, 28)
        Me.ListekVydalComboBox.TabIndex = 1
        Me.ListekVydalComboBox.Tag = "22"
        '
        'ListekCisloLabel
        '
        ListekCisloLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ListekCisloLabel.Location = New System.Drawing.Point(10, 91)
        ListekCisloLabel.Name = "ListekCisloLabel"
        ListekCisloLabel.Size = New System.Drawing.Size(65, 22)
        ListekCisloLabel.TabIndex = 2
        ListekCisloLabel.Text = "Číslo"
        '
        'ListekCisloTextBox
        '
        Me.ListekCisloTextBox.DataBindings.Add("Text", Me.CleniBindingSource, "ListekCislo", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.ListekCisloTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ListekCisloTextBox.Location = New System.Drawing.Point(75, 88)
        Me.ListekCisloTextBox.MaxLength = 15
        Me.ListekCisloTextBox.Name = "ListekCisloTextBox"
        Me.ListekCisloTextBox.Size = New System.Drawing.Size(115, 26)
        Me.ListekCisloTextBox.TabIndex = 3
        Me.ListekCisloTextBox.Tag = "23"
        '
        'ListekPlatnostLabel
        '
        ListekPlatnostLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ListekPlatnostLabel.Location = New System.Drawing.Point(10, 123)
        ListekPlatnostLabel.Name = "ListekPlatnostLabel"
        ListekPlatnostLabel.Size = New System.Drawing.Size(65, 22)
        ListekPlatnostLabel.TabIndex = 4
        ListekPlatnostLabel.Text = "Platnost"
        '
        'ListekPlatnostTextBox
        '
        Me.ListekPlatnostTextBox.DataBindings.Add("Text", Me.CleniBindingSource, "ListekPlatnost", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.ListekPlatnostTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ListekPlatnostTextBox.Location = New System.Drawing.Point(75, 120)
        Me.ListekPlatnostTextBox.MaxLength = 10
        Me.ListekPlatnostTextBox.Name = "ListekPlatnostTextBox"
        Me.ListekPlatnostTextBox.Size = New System.Drawing.Size(115, 26)
        Me.ListekPlatnostTextBox.TabIndex = 5
        Me.ListekPlatnostTextBox.Tag = "24"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.Skupina2019ComboBox)
        Me.GroupBox5.Controls.Add(Me.Skupina2020ComboBox)
        Me.GroupBox5.Controls.Add(Me.Skupina2021ComboBox)
        Me.GroupBox5.Controls.Add(Me.Skupina2022ComboBox)
        Me.GroupBox5.Controls.Add(Me.Skupina2023ComboBox)
        Me.GroupBox5.Controls.Add(Me.Skupina2024ComboBox)
        Me.GroupBox5.Controls.Add(Me.Skupina2025ComboBox)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.VekovaSkupina2019ComboBox)
        Me.GroupBox5.Controls.Add(Me.VekovaSkupina2020ComboBox)
        Me.GroupBox5.Controls.Add(Me.VekovaSkupina2021ComboBox)
        Me.GroupBox5.Controls.Add(Me.VekovaSkupina2022ComboBox)
        Me.GroupBox5.Controls.Add(Me.VekovaSkupina2023ComboBox)
        Me.GroupBox5.Controls.Add(Me.VekovaSkupina2024ComboBox)
        Me.GroupBox5.Controls.Add(Me.VekovaSkupina2025ComboBox)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.StavClenstvi2019ComboBox)
        Me.GroupBox5.Controls.Add(Me.StavClenstvi2020ComboBox)
        Me.GroupBox5.Controls.Add(Me.StavClenstvi2021ComboBox)
        Me.GroupBox5.Controls.Add(Me.StavClenstvi2022ComboBox)
        Me.GroupBox5.Controls.Add(Me.StavClenstvi2023ComboBox)
        Me.GroupBox5.Controls.Add(Me.StavClenstvi2024ComboBox)
        Me.GroupBox5.Controls.Add(Me.StavClenstvi2025ComboBox)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.BrigadniOmezeni2019ComboBox)
        Me.GroupBox5.Controls.Add(Me.BrigadniOmezeni2020ComboBox)
        Me.GroupBox5.Controls.Add(Me.BrigadniOmezeni2021ComboBox)
        Me.GroupBox5.Controls.Add(Me.BrigadniOmezeni2022ComboBox)
        Me.GroupBox5.Controls.Add(Me.BrigadniOmezeni2023ComboBox)
        Me.GroupBox5.Controls.Add(Me.BrigadniOmezeni2024ComboBox)
        Me.GroupBox5.Controls.Add(Me.BrigadniOmezeni2025ComboBox)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.Znamka2019CheckBox)
        Me.GroupBox5.Controls.Add(Me.Znamka2020CheckBox)
        Me.GroupBox5.Controls.Add(Me.Znamka2021CheckBox)
        Me.GroupBox5.Controls.Add(Me.Znamka2022CheckBox)
        Me.GroupBox5.Controls.Add(Me.Znamka2023CheckBox)
        Me.GroupBox5.Controls.Add(Me.Znamka2024CheckBox)
        Me.GroupBox5.Controls.Add(Me.Znamka2025CheckBox)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(6, 205)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(852, 212)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Členství v jednotlivých letech"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Silver
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(150, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 22)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "2019"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(250, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 22)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "2020"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Silver
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(350, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 22)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "2021"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Silver
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(450, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(95, 22)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "2022"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Silver
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.Location = New System.Drawing.Point(550, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(95, 22)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "2023"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Silver
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label9.Location = New System.Drawing.Point(650, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(95, 22)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "2024"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Silver
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label10.Location = New System.Drawing.Point(750, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(95, 22)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "2025"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 51)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 22)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Skupina"
        '
        'Skupina2019ComboBox
        '
        Me.Skupina2019ComboBox.DataBindings.Add("Text", Me.CleniBindingSource, "Skupina2019", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.Skupina2019ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Skupina2019ComboBox.FormattingEnabled = True
        Me.Skupina2019ComboBox.Location = New System.Drawing.Point(150, 48)
        Me.Skupina2019ComboBox.Name = "Skupina2019ComboBox"
        Me.Skupina2019ComboBox.Size = New System.Drawing.Size(95, 28)
        Me.Skupina2019ComboBox.TabIndex = 8
        Me.Skupina2019ComboBox.Tag = "26"
        '
        'Skupina2020ComboBox
        '
        Me.Skupina2020ComboBox.DataBindings.Add("Text", Me.CleniBindingSource, "Skupina2020", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.Skupina2020ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Skupina2020ComboBox.FormattingEnabled = True
        Me.Skupina2020ComboBox.Location = New System.Drawing.Point(250, 48)
        Me.Skupina2020ComboBox.Name = "Skupina2020ComboBox"
        Me.Skupina2020ComboBox.Size = New System.Drawing.Size(95, 28)
        Me.Skupina2020ComboBox.TabIndex = 9
        Me.Skupina2020ComboBox.Tag = "27"
        '
        'Skupina2021ComboBox
        '
        Me.Skupina2021ComboBox.DataBindings.Add("Text", Me.CleniBindingSource, "Skupina2021", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.Skupina2021ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Skupina2021ComboBox.FormattingEnabled = True
        Me.Skupina2021ComboBox.Location = New System.Drawing.Point(350, 48)
        Me.Skupina2021ComboBox.Name = "Skupina2021ComboBox"
        Me.Skupina2021ComboBox.Size = New System.Drawing.Size(95, 28)
        Me.Skupina2021ComboBox.TabIndex = 10
        Me.Skupina2021ComboBox.Tag = "28"
        '
        'Skupina2022ComboBox
        '
        Me.Skupina2022ComboBox.DataBindings.Add("Text", Me.CleniBindingSource, "Skupina2022", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.Skupina2022ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Skupina2022ComboBox.FormattingEnabled = True
        Me.Skupina2022ComboBox.Location = New System.Drawing.Point(450, 48)
        Me.Skupina2022ComboBox.Name = "Skupina2022ComboBox"
        Me.Skupina2022ComboBox.Size = New System.Drawing.Size(95, 28)
        Me.Skupina2022ComboBox.TabIndex = 11
        Me.Skupina2022ComboBox.Tag = "29"
        '
        'Skupina2023ComboBox
        '
        Me.Skupina2023ComboBox.DataBindings.Add("Text", Me.CleniBindingSource, "Skupina2023", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.Skupina2023ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Skupina2023ComboBox.FormattingEnabled = True
        Me.Skupina2023ComboBox.Location = New System.Drawing.Point(550, 48)
        Me.Skupina2023ComboBox.Name = "Skupina2023ComboBox"
        Me.Skupina2023ComboBox.Size = New System.Drawing.Size(95, 28)
        Me.Skupina2023ComboBox.TabIndex = 12
        Me.Skupina2023ComboBox.Tag = "30"
        '
        'Skupina2024ComboBox
        '
        Me.Skupina2024ComboBox.DataBindings.Add("Text", Me.CleniBindingSource, "Skupina2024", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.Skupina2024ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Skupina2024ComboBox.FormattingEnabled = True
        Me.Skupina2024ComboBox.Location = New System.Drawing.Point(650, 48)
        Me.Skupina2024ComboBox.Name = "Skupina2024ComboBox"
        Me.Skupina2024ComboBox.Size = New System.Drawing.Size(95, 28)
        Me.Skupina2024ComboBox.TabIndex = 13
        Me.Skupina2024ComboBox.Tag = "31"
        '
        'Skupina2025ComboBox
        '
        Me.Skupina2025ComboBox.DataBindings.Add("Text", Me.CleniBindingSource, "Skupina2025", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.Skupina2025ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Skupina2025ComboBox.FormattingEnabled = True
        Me.Skupina2025ComboBox.Location = New System.Drawing.Point(750, 48)
        Me.Skupina2025ComboBox.Name = "Skupina2025ComboBox"
        Me.Skupina2025ComboBox.Size = New System.Drawing.Size(95, 28)
        Me.Skupina2025ComboBox.TabIndex = 14
        Me.Skupina2025ComboBox.Tag = "32"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 83)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(140, 22)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "Věková skupina"
        '
        'VekovaSkupina2019ComboBox
        '
        Me.VekovaSkupina2019ComboBox.DataBindings.Add("Text", Me.CleniBindingSource, "VekovaSkupina2019", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.VekovaSkupina2019ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.VekovaSkupina2019ComboBox.FormattingEnabled = True
        Me.VekovaSkupina2019ComboBox.Items.AddRange(New Object() {"Děti", "Dorost", "Dospělí", "Důchodci"})
        Me.VekovaSkupina2019ComboBox.Location = New System.Drawing.Point(150, 80)
        Me.VekovaSkupina2019ComboBox.Name = "VekovaSkupina2019ComboBox"
        Me.VekovaSkupina2019ComboBox.Size = New System.Drawing.Size(95, 28)
        Me.VekovaSkupina2019ComboBox.TabIndex = 16
        Me.VekovaSkupina2019ComboBox.Tag = "33"
        '
        'VekovaSkupina2020ComboBox
        '
        Me.VekovaSkupina2020ComboBox.DataBindings.Add("Text", Me.CleniBindingSource, "VekovaSkupina2020", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.VekovaSkupina2020ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.VekovaSkupina2020ComboBox.FormattingEnabled = True
        Me.VekovaSkupina2020ComboBox.Items.AddRange(New Object() {"Děti", "Dorost", "Dospělí", "Důchodci"})
        Me.VekovaSkupina2020ComboBox.Location = New System.Drawing.Point(250, 80)
        Me.VekovaSkupina2020ComboBox.Name = "VekovaSkupina2020ComboBox"
        Me.VekovaSkupina2020ComboBox.Size = New System.Drawing.Size(95, 28)
        Me.VekovaSkupina2020ComboBox.TabIndex = 17
        Me.VekovaSkupina2020ComboBox.Tag = "34"
        '
        'VekovaSkupina2021ComboBox
        '
        Me.VekovaSkupina2021ComboBox.DataBindings.Add("Text", Me.CleniBindingSource, "VekovaSkupina2021", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.VekovaSkupina2021ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.VekovaSkupina2021ComboBox.FormattingEnabled = True
        Me.VekovaSkupina2021ComboBox.Items.AddRange(New Object() {"Děti", "Dorost", "Dospělí", "Důchodci"})
        Me.VekovaSkupina2021ComboBox.Location = New System.Drawing.Point(350, 80)
        Me.VekovaSkupina2021ComboBox.Name = "VekovaSkupina2021ComboBox"
        Me.VekovaSkupina2021ComboBox.Size = New System.Drawing.Size(95, 28)
        Me.VekovaSkupina2021ComboBox.TabIndex = 18
        Me.VekovaSkupina2021ComboBox.Tag = "35"
        '
        'VekovaSkupina2022ComboBox
        '
        Me.VekovaSkupina2022ComboBox.DataBindings.Add("Text", Me.CleniBindingSource, "VekovaSkupina2022", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.VekovaSkupina2022ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.VekovaSkupina2022ComboBox.FormattingEnabled = True
        Me.VekovaSkupina2022ComboBox.Items.AddRange(New Object() {"Děti", "Dorost", "Dospělí", "Důchodci"})
        Me.VekovaSkupina2022ComboBox.Location = New System.Drawing.Point(450, 80)
        Me.VekovaSkupina2022ComboBox.Name = "VekovaSkupina2022ComboBox"
        Me.VekovaSkupina2022ComboBox.Size = New System.Drawing.Size(95, 28)
        Me.VekovaSkupina2022ComboBox.TabIndex = 19
        Me.VekovaSkupina2022ComboBox.Tag = "36"
        '
        'VekovaSkupina2023ComboBox
        '
        Me.VekovaSkupina2023ComboBox.DataBindings.Add("Text", Me.CleniBindingSource, "VekovaSkupina2023", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.VekovaSkupina2023ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.VekovaSkupina2023ComboBox.FormattingEnabled = True
        Me.VekovaSkupina2023ComboBox.Items.AddRange(New Object() {"Děti", "Dorost", "Dospělí", "Důchodci"})
        Me.VekovaSkupina2023ComboBox.Location = New System.Drawing.Point(550, 80)
        Me.VekovaSkupina2023ComboBox.Name = "VekovaSkupina2023ComboBox"
        Me.VekovaSkupina2023ComboBox.Size = New System.Drawing.Size(95, 28)
        Me.VekovaSkupina2023ComboBox.TabIndex = 20
        Me.VekovaSkupina2023ComboBox.Tag = "37"
        '
        'VekovaSkupina2024ComboBox
        '
        Me.VekovaSkupina2024ComboBox.DataBindings.Add("Text", Me.CleniBindingSource, "VekovaSkupina2024", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.VekovaSkupina2024ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.VekovaSkupina2024ComboBox.FormattingEnabled = True
        Me.VekovaSkupina2024ComboBox.Items.AddRange(New Object() {"Děti", "Dorost", "Dospělí", "Důchodci"})
        Me.VekovaSkupina2024ComboBox.Location = New System.Drawing.Point(650, 80)
        Me.VekovaSkupina2024ComboBox.Name = "VekovaSkupina2024ComboBox"
        Me.VekovaSkupina2024ComboBox.Size = New System.Drawing.Size(95, 28)
        Me.VekovaSkupina2024ComboBox.TabIndex = 21
        Me.VekovaSkupina2024ComboBox.Tag = "38"
        '
        'VekovaSkupina2025ComboBox
        '
        Me.VekovaSkupina2025ComboBox.DataBindings.Add("Text", Me.CleniBindingSource, "VekovaSkupina2025", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.VekovaSkupina2025ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.VekovaSkupina2025ComboBox.FormattingEnabled = True
        Me.VekovaSkupina2025ComboBox.Items.AddRange(New Object() {"Děti", "Dorost", "Dospělí", "Důchodci"})
        Me.VekovaSkupina2025ComboBox.Location = New System.Drawing.Point(750, 80)
        Me.VekovaSkupina2025ComboBox.Name = "VekovaSkupina2025ComboBox"
        Me.VekovaSkupina2025ComboBox.Size = New System.Drawing.Size(95, 28)
        Me.VekovaSkupina2025ComboBox.TabIndex = 22
        Me.VekovaSkupina2025ComboBox.Tag = "39"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 115)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(140, 22)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Stav členství"
        '
        'StavClenstvi2019ComboBox
        '
        Me.StavClenstvi2019ComboBox.DataBindings.Add("Text", Me.CleniBindingSource, "StavClenstvi2019", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.StavClenstvi2019ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StavClenstvi2019ComboBox.FormattingEnabled = True
        Me.StavClenstvi2019ComboBox.Items.AddRange(New Object() {"Člen", "Čestné", "Ukončil", "---"})
        Me.StavClenstvi2019ComboBox.Location = New System.Drawing.Point(150, 112)
        Me.StavClenstvi2019ComboBox.Name = "StavClenstvi2019ComboBox"
        Me.StavClenstvi2019ComboBox.Size = New System.Drawing.Size(95, 28)
        Me.StavClenstvi2019ComboBox.TabIndex = 24
        Me.StavClenstvi2019ComboBox.Tag = "40"
        '
        'StavClenstvi2020ComboBox
        '
        Me.StavClenstvi2020ComboBox.DataBindings.Add("Text", Me.CleniBindingSource, "StavClenstvi2020", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.StavClenstvi2020ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StavClenstvi2020ComboBox.FormattingEnabled = True
        Me.StavClenstvi2020ComboBox.Items.AddRange(New Object() {"Člen", "Čestné", "Ukončil", "---"})
        Me.StavClenstvi2020ComboBox.Location = New System.Drawing.Point(250, 112)
        Me.StavClenstvi2020ComboBox.Name = "StavClenstvi2020ComboBox"
        Me.StavClenstvi2020ComboBox.Size = New System.Drawing.Size(95, 28)
        Me.StavClenstvi2020ComboBox.TabIndex = 25
        Me.StavClenstvi2020ComboBox.Tag = "41"
        '
        'StavClenstvi2021ComboBox
        '
        Me.StavClenstvi2021ComboBox.DataBindings.Add("Text", Me.CleniBindingSource, "StavClenstvi2021", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.StavClenstvi2021ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StavClenstvi2021ComboBox.FormattingEnabled = True
        Me.StavClenstvi2021ComboBox.Items.AddRange(New Object() {"Člen", "Čestné", "Ukončil", "---"})
        Me.StavClenstvi2021ComboBox.Location = New System.Drawing.Point(350, 112)
        Me.StavClenstvi2021ComboBox.Name = "StavClenstvi2021ComboBox"
        Me.StavClenstvi2021ComboBox.Size = New System.Drawing.Size(95, 28)
        Me.StavClenstvi2021ComboBox.TabIndex = 26
        Me.StavClenstvi2021ComboBox.Tag = "42"
        '
        'StavClenstvi2022ComboBox
        '
        Me.StavClenstvi2022ComboBox.DataBindings.Add("Text", Me.CleniBindingSource, "StavClenstvi2022", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.StavClenstvi2022ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StavClenstvi2022ComboBox.FormattingEnabled = True
        Me.StavClenstvi2022ComboBox.Items.AddRange(New Object() {"Člen", "Čestné", "Ukončil", "---"})
        Me.StavClenstvi2022ComboBox.Location = New System.Drawing.Point(450, 112)
        Me.StavClenstvi2022ComboBox.Name = "StavClenstvi2022ComboBox"
        Me.StavClenstvi2022ComboBox.Size = New System.Drawing.Size(95, 28)
        Me.StavClenstvi2022ComboBox.TabIndex = 27
        Me.StavClenstvi2022ComboBox.Tag = "43"
        '
        'StavClenstvi2023ComboBox
        '
        Me.StavClenstvi2023ComboBox.DataBindings.Add("Text", Me.CleniBindingSource, "StavClenstvi2023", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.StavClenstvi2023ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StavClenstvi2023ComboBox.FormattingEnabled = True
        Me.StavClenstvi2023ComboBox.Items.AddRange(New Object() {"Člen", "Čestné", "Ukončil", "---"})
        Me.StavClenstvi2023ComboBox.Location = New System.Drawing.Point(550, 112)
        Me.StavClenstvi2023ComboBox.Name = "StavClenstvi2023ComboBox"
        Me.StavClenstvi2023ComboBox.Size = New System.Drawing.Size(95, 28)
        Me.StavClenstvi2023ComboBox.TabIndex = 28
        Me.StavClenstvi2023ComboBox.Tag = "44"
        '
        'StavClenstvi2024ComboBox
        '
        Me.StavClenstvi2024ComboBox.DataBindings.Add("Text", Me.CleniBindingSource, "StavClenstvi2024", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.StavClenstvi2024ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StavClenstvi2024ComboBox.FormattingEnabled = True
        Me.StavClenstvi2024ComboBox.Items.AddRange(New Object() {"Člen", "Čestné", "Ukončil", "---"})
        Me.StavClenstvi2024ComboBox.Location = New System.Drawing.Point(650, 112)
        Me.StavClenstvi2024ComboBox.Name = "StavClenstvi2024ComboBox"
        Me.StavClenstvi2024ComboBox.Size = New System.Drawing.Size(95, 28)
        Me.StavClenstvi2024ComboBox.TabIndex = 29
        Me.StavClenstvi2024ComboBox.Tag = "45"
        '
        'StavClenstvi2025ComboBox
        '
        Me.StavClenstvi2025ComboBox.DataBindings.Add("Text", Me.CleniBindingSource, "StavClenstvi2025", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.StavClenstvi2025ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StavClenstvi2025ComboBox.FormattingEnabled = True
        Me.StavClenstvi2025ComboBox.Items.AddRange(New Object() {"Člen", "Čestné", "Ukončil", "---"})
        Me.StavClenstvi2025ComboBox.Location = New System.Drawing.Point(750, 112)
        Me.StavClenstvi2025ComboBox.Name = "StavClenstvi2025ComboBox"
        Me.StavClenstvi2025ComboBox.Size = New System.Drawing.Size(95, 28)
        Me.StavClenstvi2025ComboBox.TabIndex = 30
        Me.StavClenstvi2025ComboBox.Tag = "46"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 147)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(140, 22)
        Me.Label13.TabIndex = 31
        Me.Label13.Text = "Brigádní omezení"
        '
        'BrigadniOmezeni2019ComboBox
        '
        Me.BrigadniOmezeni2019ComboBox.DataBindings.Add("Text", Me.CleniBindingSource, "BrigadniOmezeni2019", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.BrigadniOmezeni2019ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BrigadniOmezeni2019ComboBox.FormattingEnabled = True
        Me.BrigadniOmezeni2019ComboBox.Items.AddRange(New Object() {"Žádné", "Invalida", "ZTP", "Důchodce", "Sponzor", "Funkcionář", "Dítě", "Žena", "Dorost", "Osvobozen"})
        Me.BrigadniOmezeni2019ComboBox.Location = New System.Drawing.Point(150, 144)
        Me.BrigadniOmezeni2019ComboBox.Name = "BrigadniOmezeni2019ComboBox"
        Me.BrigadniOmezeni2019ComboBox.Size = New System.Drawing.Size(95, 28)
        Me.BrigadniOmezeni2019ComboBox.TabIndex = 32
        Me.BrigadniOmezeni2019ComboBox.Tag = "47"
        '
        'BrigadniOmezeni2020ComboBox
        '
        Me.BrigadniOmezeni2020ComboBox.DataBindings.Add("Text", Me.CleniBindingSource, "BrigadniOmezeni2020", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.BrigadniOmezeni2020ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BrigadniOmezeni2020ComboBox.FormattingEnabled = True
        Me.BrigadniOmezeni2020ComboBox.Items.AddRange(New Object() {"Žádné", "Invalida", "ZTP", "Důchodce", "Sponzor", "Funkcionář", "Dítě", "Žena", "Dorost", "Osvobozen"})
        Me.BrigadniOmezeni2020ComboBox.Location = New System.Drawing.Point(250, 144)
        Me.BrigadniOmezeni2020ComboBox.Name = "BrigadniOmezeni2020ComboBox"
        Me.BrigadniOmezeni2020ComboBox.Size = New System.Drawing.Size(95, 28)
        Me.BrigadniOmezeni2020ComboBox.TabIndex = 33
        Me.BrigadniOmezeni2020ComboBox.Tag = "48"
        '
        'BrigadniOmezeni2021ComboBox
        '
        Me.BrigadniOmezeni2021ComboBox.DataBindings.Add("Text", Me.CleniBindingSource, "BrigadniOmezeni2021", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.BrigadniOmezeni2021ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BrigadniOmezeni2021ComboBox.FormattingEnabled = True
        Me.BrigadniOmezeni2021ComboBox.Items.AddRange(New Object() {"Žádné", "Invalida", "ZTP", "Důchodce", "Sponzor", "Funkcionář", "Dítě", "Žena", "Dorost", "Osvobozen"})
        Me.BrigadniOmezeni2021ComboBox.Location = New System.Drawing.Point(350, 144)
        Me.BrigadniOmezeni2021ComboBox.Name = "BrigadniOmezeni2021ComboBox"
        Me.BrigadniOmezeni2021ComboBox.Size = New System.Drawing.Size(95, 28)
        Me.BrigadniOmezeni2021ComboBox.TabIndex = 34
        Me.BrigadniOmezeni2021ComboBox.Tag = "49"
        '
        'BrigadniOmezeni2022ComboBox
        '
        Me.BrigadniOmezeni2022ComboBox.DataBindings.Add("Text", Me.CleniBindingSource, "BrigadniOmezeni2022", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.BrigadniOmezeni2022ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BrigadniOmezeni2022ComboBox.FormattingEnabled = True
        Me.BrigadniOmezeni2022ComboBox.Items.AddRange(New Object() {"Žádné", "Invalida", "ZTP", "Důchodce", "Sponzor", "Funkcionář", "Dítě", "Žena", "Dorost", "Osvobozen"})
        Me.BrigadniOmezeni2022ComboBox.Location = New System.Drawing.Point(450, 144)
        Me.BrigadniOmezeni2022ComboBox.Name = "BrigadniOmezeni2022ComboBox"
        Me.BrigadniOmezeni2022ComboBox.Size = New System.Drawing.Size(95, 28)
        Me.BrigadniOmezeni2022ComboBox.TabIndex = 35
        Me.BrigadniOmezeni2022ComboBox.Tag = "50"
        '
        'BrigadniOmezeni2023ComboBox
        '
        Me.BrigadniOmezeni2023ComboBox.DataBindings.Add("Text", Me.CleniBindingSource, "BrigadniOmezeni2023", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.BrigadniOmezeni2023ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BrigadniOmezeni2023ComboBox.FormattingEnabled = True
        Me.BrigadniOmezeni2023ComboBox.Items.AddRange(New Object() {"Žádné", "Invalida", "ZTP", "Důchodce", "Sponzor", "Funkcionář", "Dítě", "Žena", "Dorost", "Osvobozen"})
        Me.BrigadniOmezeni2023ComboBox.Location = New System.Drawing.Point(550, 144)
        Me.BrigadniOmezeni2023ComboBox.Name = "BrigadniOmezeni2023ComboBox"
        Me.BrigadniOmezeni2023ComboBox.Size = New System.Drawing.Size(95, 28)
        Me.BrigadniOmezeni2023ComboBox.TabIndex = 36
        Me.BrigadniOmezeni2023ComboBox.Tag = "51"
        '
        'BrigadniOmezeni2024ComboBox
        '
        Me.BrigadniOmezeni2024ComboBox.DataBindings.Add("Text", Me.CleniBindingSource, "BrigadniOmezeni2024", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.BrigadniOmezeni2024ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BrigadniOmezeni2024ComboBox.FormattingEnabled = True
        Me.BrigadniOmezeni2024ComboBox.Items.AddRange(New Object() {"Žádné", "Invalida", "ZTP", "Důchodce", "Sponzor", "Funkcionář", "Dítě", "Žena", "Dorost", "Osvobozen"})
        Me.BrigadniOmezeni2024ComboBox.Location = New System.Drawing.Point(650, 144)
        Me.BrigadniOmezeni2024ComboBox.Name = "BrigadniOmezeni2024ComboBox"
        Me.BrigadniOmezeni2024ComboBox.Size = New System.Drawing.Size(95, 28)
        Me.BrigadniOmezeni2024ComboBox.TabIndex = 37
        Me.BrigadniOmezeni2024ComboBox.Tag = "52"
        '
        'BrigadniOmezeni2025ComboBox
        '
        Me.BrigadniOmezeni2025ComboBox.DataBindings.Add("Text", Me.CleniBindingSource, "BrigadniOmezeni2025", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.BrigadniOmezeni2025ComboBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BrigadniOmezeni2025ComboBox.FormattingEnabled = True
        Me.BrigadniOmezeni2025ComboBox.Items.AddRange(New Object() {"Žádné", "Invalida", "ZTP", "Důchodce", "Sponzor", "Funkcionář", "Dítě", "Žena", "Dorost", "Osvobozen"})
        Me.BrigadniOmezeni2025ComboBox.Location = New System.Drawing.Point(750, 144)
        Me.BrigadniOmezeni2025ComboBox.Name = "BrigadniOmezeni2025ComboBox"
        Me.BrigadniOmezeni2025ComboBox.Size = New System.Drawing.Size(95, 28)
        Me.BrigadniOmezeni2025ComboBox.TabIndex = 38
        Me.BrigadniOmezeni2025ComboBox.Tag = "53"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label14.Location = New System.Drawing.Point(8, 179)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(140, 22)
        Me.Label14.TabIndex = 39
        Me.Label14.Text = "Členská známka"
        '
        'Znamka2019CheckBox
        '
        Me.Znamka2019CheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Znamka2019CheckBox.DataBindings.Add("Checked", Me.CleniBindingSource, "Znamka2019", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.Znamka2019CheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Znamka2019CheckBox.Location = New System.Drawing.Point(150, 176)
        Me.Znamka2019CheckBox.Name = "Znamka2019CheckBox"
        Me.Znamka2019CheckBox.Size = New System.Drawing.Size(95, 26)
        Me.Znamka2019CheckBox.TabIndex = 40
        Me.Znamka2019CheckBox.Text = ""
        Me.Znamka2019CheckBox.UseVisualStyleBackColor = True
        '
        'Znamka2020CheckBox
        '
        Me.Znamka2020CheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Znamka2020CheckBox.DataBindings.Add("Checked", Me.CleniBindingSource, "Znamka2020", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.Znamka2020CheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Znamka2020CheckBox.Location = New System.Drawing.Point(250, 176)
        Me.Znamka2020CheckBox.Name = "Znamka2020CheckBox"
        Me.Znamka2020CheckBox.Size = New System.Drawing.Size(95, 26)
        Me.Znamka2020CheckBox.TabIndex = 41
        Me.Znamka2020CheckBox.Text = ""
        Me.Znamka2020CheckBox.UseVisualStyleBackColor = True
        '
        'Znamka2021CheckBox
        '
        Me.Znamka2021CheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Znamka2021CheckBox.DataBindings.Add("Checked", Me.CleniBindingSource, "Znamka2021", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.Znamka2021CheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Znamka2021CheckBox.Location = New System.Drawing.Point(350, 176)
        Me.Znamka2021CheckBox.Name = "Znamka2021CheckBox"
        Me.Znamka2021CheckBox.Size = New System.Drawing.Size(95, 26)
        Me.Znamka2021CheckBox.TabIndex = 42
        Me.Znamka2021CheckBox.Text = ""
        Me.Znamka2021CheckBox.UseVisualStyleBackColor = True
        '
        'Znamka2022CheckBox
        '
        Me.Znamka2022CheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Znamka2022CheckBox.DataBindings.Add("Checked", Me.CleniBindingSource, "Znamka2022", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.Znamka2022CheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Znamka2022CheckBox.Location = New System.Drawing.Point(450, 176)
        Me.Znamka2022CheckBox.Name = "Znamka2022CheckBox"
        Me.Znamka2022CheckBox.Size = New System.Drawing.Size(95, 26)
        Me.Znamka2022CheckBox.TabIndex = 43
        Me.Znamka2022CheckBox.Text = ""
        Me.Znamka2022CheckBox.UseVisualStyleBackColor = True
        '
        'Znamka2023CheckBox
        '
        Me.Znamka2023CheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Znamka2023CheckBox.DataBindings.Add("Checked", Me.CleniBindingSource, "Znamka2023", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.Znamka2023CheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Znamka2023CheckBox.Location = New System.Drawing.Point(550, 176)
        Me.Znamka2023CheckBox.Name = "Znamka2023CheckBox"
        Me.Znamka2023CheckBox.Size = New System.Drawing.Size(95, 26)
        Me.Znamka2023CheckBox.TabIndex = 44
        Me.Znamka2023CheckBox.Text = ""
        Me.Znamka2023CheckBox.UseVisualStyleBackColor = True
        '
        'Znamka2024CheckBox
        '
        Me.Znamka2024CheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Znamka2024CheckBox.DataBindings.Add("Checked", Me.CleniBindingSource, "Znamka2024", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.Znamka2024CheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Znamka2024CheckBox.Location = New System.Drawing.Point(650, 176)
        Me.Znamka2024CheckBox.Name = "Znamka2024CheckBox"
        Me.Znamka2024CheckBox.Size = New System.Drawing.Size(95, 26)
        Me.Znamka2024CheckBox.TabIndex = 45
        Me.Znamka2024CheckBox.Text = ""
        Me.Znamka2024CheckBox.UseVisualStyleBackColor = True
        '
        'Znamka2025CheckBox
        '
        Me.Znamka2025CheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Znamka2025CheckBox.DataBindings.Add("Checked", Me.CleniBindingSource, "Znamka2025", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.Znamka2025CheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Znamka2025CheckBox.Location = New System.Drawing.Point(750, 176)
        Me.Znamka2025CheckBox.Name = "Znamka2025CheckBox"
        Me.Znamka2025CheckBox.Size = New System.Drawing.Size(95, 26)
        Me.Znamka2025CheckBox.TabIndex = 46
        Me.Znamka2025CheckBox.Text = ""
        Me.Znamka2025CheckBox.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.PlatceBrigadCheckBox)
        Me.GroupBox4.Controls.Add(BrigadniVyuzitiLabel)
        Me.GroupBox4.Controls.Add(Me.BrigadniVyuzitiTextBox)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(864, 205)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(162, 110)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Brigády"
        '
        'PlatceBrigadCheckBox
        '
        Me.PlatceBrigadCheckBox.DataBindings.Add("Checked", Me.CleniBindingSource, "PlatceBrigad", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.PlatceBrigadCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PlatceBrigadCheckBox.Location = New System.Drawing.Point(8, 24)
        Me.PlatceBrigadCheckBox.Name = "PlatceBrigadCheckBox"
        Me.PlatceBrigadCheckBox.Size = New System.Drawing.Size(148, 26)
        Me.PlatceBrigadCheckBox.TabIndex = 0
        Me.PlatceBrigadCheckBox.Text = "Plátce brigád"
        Me.PlatceBrigadCheckBox.UseVisualStyleBackColor = True
        '
        'BrigadniVyuzitiLabel
        '
        BrigadniVyuzitiLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        BrigadniVyuzitiLabel.Location = New System.Drawing.Point(8, 54)
        BrigadniVyuzitiLabel.Name = "BrigadniVyuzitiLabel"
        BrigadniVyuzitiLabel.Size = New System.Drawing.Size(146, 22)
        BrigadniVyuzitiLabel.TabIndex = 1
        BrigadniVyuzitiLabel.Text = "Využití"
        '
        'BrigadniVyuzitiTextBox
        '
        Me.BrigadniVyuzitiTextBox.DataBindings.Add("Text", Me.CleniBindingSource, "BrigadniVyuziti", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.BrigadniVyuzitiTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.BrigadniVyuzitiTextBox.Location = New System.Drawing.Point(8, 76)
        Me.BrigadniVyuzitiTextBox.MaxLength = 50
        Me.BrigadniVyuzitiTextBox.Name = "BrigadniVyuzitiTextBox"
        Me.BrigadniVyuzitiTextBox.Size = New System.Drawing.Size(146, 26)
        Me.BrigadniVyuzitiTextBox.TabIndex = 2
        Me.BrigadniVyuzitiTextBox.Tag = "25"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.GDPRCheckBox)
        Me.GroupBox8.Controls.Add(Me.GDPRplusCheckBox)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(864, 319)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(162, 98)
        Me.GroupBox8.TabIndex = 5
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "GDPR"
        '
        'GDPRCheckBox
        '
        Me.GDPRCheckBox.DataBindings.Add("Checked", Me.CleniBindingSource, "GDPR", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.GDPRCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GDPRCheckBox.Location = New System.Drawing.Point(8, 28)
        Me.GDPRCheckBox.Name = "GDPRCheckBox"
        Me.GDPRCheckBox.Size = New System.Drawing.Size(146, 26)
        Me.GDPRCheckBox.TabIndex = 0
        Me.GDPRCheckBox.Text = "GDPR"
        Me.GDPRCheckBox.UseVisualStyleBackColor = True
        '
        'GDPRplusCheckBox
        '
        Me.GDPRplusCheckBox.DataBindings.Add("Checked", Me.CleniBindingSource, "GDPRplus", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.GDPRplusCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GDPRplusCheckBox.Location = New System.Drawing.Point(8, 60)
        Me.GDPRplusCheckBox.Name = "GDPRplusCheckBox"
        Me.GDPRplusCheckBox.Size = New System.Drawing.Size(146, 26)
        Me.GDPRplusCheckBox.TabIndex = 1
        Me.GDPRplusCheckBox.Text = "GDPR plus"
        Me.GDPRplusCheckBox.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label23)
        Me.GroupBox7.Controls.Add(Me.lblBrigady2019)
        Me.GroupBox7.Controls.Add(Me.lblBrigady2020)
        Me.GroupBox7.Controls.Add(Me.lblBrigady2021)
        Me.GroupBox7.Controls.Add(Me.lblBrigady2022)
        Me.GroupBox7.Controls.Add(Me.lblBrigady2023)
        Me.GroupBox7.Controls.Add(Me.lblBrigady2024)
        Me.GroupBox7.Controls.Add(Me.lblBrigady2025)
        Me.GroupBox7.Controls.Add(Me.Label24)
        Me.GroupBox7.Controls.Add(Me.lblNevraceneSumare2019)
        Me.GroupBox7.Controls.Add(Me.lblNevraceneSumare2020)
        Me.GroupBox7.Controls.Add(Me.lblNevraceneSumare2021)
        Me.GroupBox7.Controls.Add(Me.lblNevraceneSumare2022)
        Me.GroupBox7.Controls.Add(Me.lblNevraceneSumare2023)
        Me.GroupBox7.Controls.Add(Me.lblNevraceneSumare2024)
        Me.GroupBox7.Controls.Add(Me.lblNevraceneSumare2025)
        Me.GroupBox7.Controls.Add(Me.Label25)
        Me.GroupBox7.Controls.Add(Me.lblUlovky2019)
        Me.GroupBox7.Controls.Add(Me.lblUlovky2020)
        Me.GroupBox7.Controls.Add(Me.lblUlovky2021)
        Me.GroupBox7.Controls.Add(Me.lblUlovky2022)
        Me.GroupBox7.Controls.Add(Me.lblUlovky2023)
        Me.GroupBox7.Controls.Add(Me.lblUlovky2024)
        Me.GroupBox7.Controls.Add(Me.lblUlovky2025)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(6, 421)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(852, 118)
        Me.GroupBox7.TabIndex = 6
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Souhrny za jednotlivé roky"
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label23.Location = New System.Drawing.Point(8, 24)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(140, 22)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Brigády (hod.)"
        '
        'lblBrigady2019
        '
        Me.lblBrigady2019.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBrigady2019.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblBrigady2019.Location = New System.Drawing.Point(150, 23)
        Me.lblBrigady2019.Name = "lblBrigady2019"
        Me.lblBrigady2019.Size = New System.Drawing.Size(95, 24)
        Me.lblBrigady2019.TabIndex = 1
        Me.lblBrigady2019.Text = "0.00"
        Me.lblBrigady2019.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBrigady2020
        '
        Me.lblBrigady2020.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBrigady2020.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblBrigady2020.Location = New System.Drawing.Point(250, 23)
        Me.lblBrigady2020.Name = "lblBrigady2020"
        Me.lblBrigady2020.Size = New System.Drawing.Size(95, 24)
        Me.lblBrigady2020.TabIndex = 2
        Me.lblBrigady2020.Text = "0.00"
        Me.lblBrigady2020.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBrigady2021
        '
        Me.lblBrigady2021.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBrigady2021.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblBrigady2021.Location = New System.Drawing.Point(350, 23)
        Me.lblBrigady2021.Name = "lblBrigady2021"
        Me.lblBrigady2021.Size = New System.Drawing.Size(95, 24)
        Me.lblBrigady2021.TabIndex = 3
        Me.lblBrigady2021.Text = "0.00"
        Me.lblBrigady2021.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBrigady2022
        '
        Me.lblBrigady2022.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBrigady2022.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblBrigady2022.Location = New System.Drawing.Point(450, 23)
        Me.lblBrigady2022.Name = "lblBrigady2022"
        Me.lblBrigady2022.Size = New System.Drawing.Size(95, 24)
        Me.lblBrigady2022.TabIndex = 4
        Me.lblBrigady2022.Text = "0.00"
        Me.lblBrigady2022.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBrigady2023
        '
        Me.lblBrigady2023.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBrigady2023.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblBrigady2023.Location = New System.Drawing.Point(550, 23)
        Me.lblBrigady2023.Name = "lblBrigady2023"
        Me.lblBrigady2023.Size = New System.Drawing.Size(95, 24)
        Me.lblBrigady2023.TabIndex = 5
        Me.lblBrigady2023.Text = "0.00"
        Me.lblBrigady2023.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBrigady2024
        '
        Me.lblBrigady2024.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBrigady2024.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblBrigady2024.Location = New System.Drawing.Point(650, 23)
        Me.lblBrigady2024.Name = "lblBrigady2024"
        Me.lblBrigady2024.Size = New System.Drawing.Size(95, 24)
        Me.lblBrigady2024.TabIndex = 6
        Me.lblBrigady2024.Text = "0.00"
        Me.lblBrigady2024.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBrigady2025
        '
        Me.lblBrigady2025.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBrigady2025.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblBrigady2025.Location = New System.Drawing.Point(750, 23)
        Me.lblBrigady2025.Name = "lblBrigady2025"
        Me.lblBrigady2025.Size = New System.Drawing.Size(95, 24)
        Me.lblBrigady2025.TabIndex = 7
        Me.lblBrigady2025.Text = "0.00"
        Me.lblBrigady2025.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label24.Location = New System.Drawing.Point(8, 54)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(140, 22)
        Me.Label24.TabIndex = 8
        Me.Label24.Text = "Nevrácené výkazy"
        '
        'lblNevraceneSumare2019
        '
        Me.lblNevraceneSumare2019.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNevraceneSumare2019.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNevraceneSumare2019.Location = New System.Drawing.Point(150, 53)
        Me.lblNevraceneSumare2019.Name = "lblNevraceneSumare2019"
        Me.lblNevraceneSumare2019.Size = New System.Drawing.Size(95, 24)
        Me.lblNevraceneSumare2019.TabIndex = 9
        Me.lblNevraceneSumare2019.Text = "0"
        Me.lblNevraceneSumare2019.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNevraceneSumare2020
        '
        Me.lblNevraceneSumare2020.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNevraceneSumare2020.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNevraceneSumare2020.Location = New System.Drawing.Point(250, 53)
        Me.lblNevraceneSumare2020.Name = "lblNevraceneSumare2020"
        Me.lblNevraceneSumare2020.Size = New System.Drawing.Size(95, 24)
        Me.lblNevraceneSumare2020.TabIndex = 10
        Me.lblNevraceneSumare2020.Text = "0"
        Me.lblNevraceneSumare2020.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNevraceneSumare2021
        '
        Me.lblNevraceneSumare2021.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNevraceneSumare2021.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNevraceneSumare2021.Location = New System.Drawing.Point(350, 53)
        Me.lblNevraceneSumare2021.Name = "lblNevraceneSumare2021"
        Me.lblNevraceneSumare2021.Size = New System.Drawing.Size(95, 24)
        Me.lblNevraceneSumare2021.TabIndex = 11
        Me.lblNevraceneSumare2021.Text = "0"
        Me.lblNevraceneSumare2021.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNevraceneSumare2022
        '
        Me.lblNevraceneSumare2022.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNevraceneSumare2022.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNevraceneSumare2022.Location = New System.Drawing.Point(450, 53)
        Me.lblNevraceneSumare2022.Name = "lblNevraceneSumare2022"
        Me.lblNevraceneSumare2022.Size = New System.Drawing.Size(95, 24)
        Me.lblNevraceneSumare2022.TabIndex = 12
        Me.lblNevraceneSumare2022.Text = "0"
        Me.lblNevraceneSumare2022.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNevraceneSumare2023
        '
        Me.lblNevraceneSumare2023.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNevraceneSumare2023.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNevraceneSumare2023.Location = New System.Drawing.Point(550, 53)
        Me.lblNevraceneSumare2023.Name = "lblNevraceneSumare2023"
        Me.lblNevraceneSumare2023.Size = New System.Drawing.Size(95, 24)
        Me.lblNevraceneSumare2023.TabIndex = 13
        Me.lblNevraceneSumare2023.Text = "0"
        Me.lblNevraceneSumare2023.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNevraceneSumare2024
        '
        Me.lblNevraceneSumare2024.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNevraceneSumare2024.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNevraceneSumare2024.Location = New System.Drawing.Point(650, 53)
        Me.lblNevraceneSumare2024.Name = "lblNevraceneSumare2024"
        Me.lblNevraceneSumare2024.Size = New System.Drawing.Size(95, 24)
        Me.lblNevraceneSumare2024.TabIndex = 14
        Me.lblNevraceneSumare2024.Text = "0"
        Me.lblNevraceneSumare2024.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNevraceneSumare2025
        '
        Me.lblNevraceneSumare2025.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNevraceneSumare2025.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblNevraceneSumare2025.Location = New System.Drawing.Point(750, 53)
        Me.lblNevraceneSumare2025.Name = "lblNevraceneSumare2025"
        Me.lblNevraceneSumare2025.Size = New System.Drawing.Size(95, 24)
        Me.lblNevraceneSumare2025.TabIndex = 15
        Me.lblNevraceneSumare2025.Text = "0"
        Me.lblNevraceneSumare2025.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label25.Location = New System.Drawing.Point(8, 84)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(140, 22)
        Me.Label25.TabIndex = 16
        Me.Label25.Text = "Úlovky (kg)"
        '
        'lblUlovky2019
        '
        Me.lblUlovky2019.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUlovky2019.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUlovky2019.Location = New System.Drawing.Point(150, 83)
        Me.lblUlovky2019.Name = "lblUlovky2019"
        Me.lblUlovky2019.Size = New System.Drawing.Size(95, 24)
        Me.lblUlovky2019.TabIndex = 17
        Me.lblUlovky2019.Text = "0.00"
        Me.lblUlovky2019.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUlovky2020
        '
        Me.lblUlovky2020.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUlovky2020.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUlovky2020.Location = New System.Drawing.Point(250, 83)
        Me.lblUlovky2020.Name = "lblUlovky2020"
        Me.lblUlovky2020.Size = New System.Drawing.Size(95, 24)
        Me.lblUlovky2020.TabIndex = 18
        Me.lblUlovky2020.Text = "0.00"
        Me.lblUlovky2020.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUlovky2021
        '
        Me.lblUlovky2021.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUlovky2021.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUlovky2021.Location = New System.Drawing.Point(350, 83)
        Me.lblUlovky2021.Name = "lblUlovky2021"
        Me.lblUlovky2021.Size = New System.Drawing.Size(95, 24)
        Me.lblUlovky2021.TabIndex = 19
        Me.lblUlovky2021.Text = "0.00"
        Me.lblUlovky2021.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUlovky2022
        '
        Me.lblUlovky2022.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUlovky2022.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUlovky2022.Location = New System.Drawing.Point(450, 83)
        Me.lblUlovky2022.Name = "lblUlovky2022"
        Me.lblUlovky2022.Size = New System.Drawing.Size(95, 24)
        Me.lblUlovky2022.TabIndex = 20
        Me.lblUlovky2022.Text = "0.00"
        Me.lblUlovky2022.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUlovky2023
        '
        Me.lblUlovky2023.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUlovky2023.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUlovky2023.Location = New System.Drawing.Point(550, 83)
        Me.lblUlovky2023.Name = "lblUlovky2023"
        Me.lblUlovky2023.Size = New System.Drawing.Size(95, 24)
        Me.lblUlovky2023.TabIndex = 21
        Me.lblUlovky2023.Text = "0.00"
        Me.lblUlovky2023.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUlovky2024
        '
        Me.lblUlovky2024.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUlovky2024.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUlovky2024.Location = New System.Drawing.Point(650, 83)
        Me.lblUlovky2024.Name = "lblUlovky2024"
        Me.lblUlovky2024.Size = New System.Drawing.Size(95, 24)
        Me.lblUlovky2024.TabIndex = 22
        Me.lblUlovky2024.Text = "0.00"
        Me.lblUlovky2024.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUlovky2025
        '
        Me.lblUlovky2025.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblUlovky2025.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblUlovky2025.Location = New System.Drawing.Point(750, 83)
        Me.lblUlovky2025.Name = "lblUlovky2025"
        Me.lblUlovky2025.Size = New System.Drawing.Size(95, 24)
        Me.lblUlovky2025.TabIndex = 23
        Me.lblUlovky2025.Text = "0.00"
        Me.lblUlovky2025.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.UpozorneniTextBox)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(6, 543)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(1020, 64)
        Me.GroupBox6.TabIndex = 7
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Upozornění"
        '
        'UpozorneniTextBox
        '
        Me.UpozorneniTextBox.DataBindings.Add("Text", Me.CleniBindingSource, "Upozorneni", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        Me.UpozorneniTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UpozorneniTextBox.ForeColor = System.Drawing.Color.Red
        Me.UpozorneniTextBox.Location = New System.Drawing.Point(8, 26)
        Me.UpozorneniTextBox.MaxLength = 100
        Me.UpozorneniTextBox.Name = "UpozorneniTextBox"
        Me.UpozorneniTextBox.Size = New System.Drawing.Size(1004, 26)
        Me.UpozorneniTextBox.TabIndex = 0
        Me.UpozorneniTextBox.Tag = "54"
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(914, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(112, 150)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox1.TabStop = False
        '
        'ButtonData
        '
        Me.ButtonData.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonData.Location = New System.Drawing.Point(864, 430)
        Me.ButtonData.Name = "ButtonData"
        Me.ButtonData.Size = New System.Drawing.Size(162, 50)
        Me.ButtonData.TabIndex = 8
        Me.ButtonData.Text = "Načíst data"
        Me.ButtonData.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Button1)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.LabelCelkemHodin)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.LabelPovinnost)
        Me.TabPage2.Controls.Add(StavHodinLabel)
        Me.TabPage2.Controls.Add(Me.LabelStav)
        Me.TabPage2.Controls.Add(Me.BrigadyDataGridView)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1032, 621)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Brigády"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.Location = New System.Drawing.Point(6, 6)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(230, 36)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Detail brigád"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(250, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 22)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Odpracováno hodin"
        '
        'LabelCelkemHodin
        '
        Me.LabelCelkemHodin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelCelkemHodin.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelCelkemHodin.Location = New System.Drawing.Point(405, 11)
        Me.LabelCelkemHodin.Name = "LabelCelkemHodin"
        Me.LabelCelkemHodin.Size = New System.Drawing.Size(80, 24)
        Me.LabelCelkemHodin.TabIndex = 2
        Me.LabelCelkemHodin.Text = "0"
        Me.LabelCelkemHodin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label17.Location = New System.Drawing.Point(500, 13)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(85, 22)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "Povinnost"
        '
        'LabelPovinnost
        '
        Me.LabelPovinnost.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelPovinnost.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelPovinnost.Location = New System.Drawing.Point(590, 11)
        Me.LabelPovinnost.Name = "LabelPovinnost"
        Me.LabelPovinnost.Size = New System.Drawing.Size(80, 24)
        Me.LabelPovinnost.TabIndex = 4
        Me.LabelPovinnost.Text = "0"
        Me.LabelPovinnost.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StavHodinLabel
        '
        StavHodinLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        StavHodinLabel.Location = New System.Drawing.Point(685, 13)
        StavHodinLabel.Name = "StavHodinLabel"
        StavHodinLabel.Size = New System.Drawing.Size(45, 22)
        StavHodinLabel.TabIndex = 5
        StavHodinLabel.Text = "Stav"
        '
        'LabelStav
        '
        Me.LabelStav.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelStav.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelStav.Location = New System.Drawing.Point(735, 11)
        Me.LabelStav.Name = "LabelStav"
        Me.LabelStav.Size = New System.Drawing.Size(80, 24)
        Me.LabelStav.TabIndex = 6
        Me.LabelStav.Text = "0"
        Me.LabelStav.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BrigadyDataGridView
        '
        Me.BrigadyDataGridView.AllowUserToAddRows = False
        Me.BrigadyDataGridView.AllowUserToDeleteRows = False
        Me.BrigadyDataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BrigadyDataGridView.AutoGenerateColumns = False
        Me.BrigadyDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.BrigadyDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.HodinyDataGridViewTextBoxColumn, Me.DatumDataGridViewTextBoxColumn, Me.FormaPlneniDataGridViewTextBoxColumn, Me.MistoDataGridViewTextBoxColumn, Me.PraceDataGridViewTextBoxColumn, Me.KontrolovalDataGridViewTextBoxColumn})
        Me.BrigadyDataGridView.DataSource = Me.BrigadyBindingSource
        Me.BrigadyDataGridView.Location = New System.Drawing.Point(6, 48)
        Me.BrigadyDataGridView.Name = "BrigadyDataGridView"
        Me.BrigadyDataGridView.ReadOnly = True
        Me.BrigadyDataGridView.Size = New System.Drawing.Size(1016, 564)
        Me.BrigadyDataGridView.TabIndex = 7
        '
        'HodinyDataGridViewTextBoxColumn
        '
        Me.HodinyDataGridViewTextBoxColumn.DataPropertyName = "Hodiny"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.HodinyDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle1
        Me.HodinyDataGridViewTextBoxColumn.HeaderText = "Hodiny"
        Me.HodinyDataGridViewTextBoxColumn.Name = "HodinyDataGridViewTextBoxColumn"
        Me.HodinyDataGridViewTextBoxColumn.ReadOnly = True
        Me.HodinyDataGridViewTextBoxColumn.Width = 90
        '
        'DatumDataGridViewTextBoxColumn
        '
        Me.DatumDataGridViewTextBoxColumn.DataPropertyName = "Datum"
        DataGridViewCellStyle2.Format = "d"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.DatumDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.DatumDataGridViewTextBoxColumn.HeaderText = "Datum"
        Me.DatumDataGridViewTextBoxColumn.Name = "DatumDataGridViewTextBoxColumn"
        Me.DatumDataGridViewTextBoxColumn.ReadOnly = True
        Me.DatumDataGridViewTextBoxColumn.Width = 120
        '
        'FormaPlneniDataGridViewTextBoxColumn
        '
        Me.FormaPlneniDataGridViewTextBoxColumn.DataPropertyName = "FormaPlneni"
        Me.FormaPlneniDataGridViewTextBoxColumn.HeaderText = "Plnění"
        Me.FormaPlneniDataGridViewTextBoxColumn.Name = "FormaPlneniDataGridViewTextBoxColumn"
        Me.FormaPlneniDataGridViewTextBoxColumn.ReadOnly = True
        Me.FormaPlneniDataGridViewTextBoxColumn.Width = 100
        '
        'MistoDataGridViewTextBoxColumn
        '
        Me.MistoDataGridViewTextBoxColumn.DataPropertyName = "Misto"
        Me.MistoDataGridViewTextBoxColumn.HeaderText = "Místo"
        Me.MistoDataGridViewTextBoxColumn.Name = "MistoDataGridViewTextBoxColumn"
        Me.MistoDataGridViewTextBoxColumn.ReadOnly = True
        Me.MistoDataGridViewTextBoxColumn.Width = 200
        '
        'PraceDataGridViewTextBoxColumn
        '
        Me.PraceDataGridViewTextBoxColumn.DataPropertyName = "Prace"
        Me.PraceDataGridViewTextBoxColumn.HeaderText = "Práce"
        Me.PraceDataGridViewTextBoxColumn.Name = "PraceDataGridViewTextBoxColumn"
        Me.PraceDataGridViewTextBoxColumn.ReadOnly = True
        Me.PraceDataGridViewTextBoxColumn.Width = 200
        '
        'KontrolovalDataGridViewTextBoxColumn
        '
        Me.KontrolovalDataGridViewTextBoxColumn.DataPropertyName = "Kontroloval"
        Me.KontrolovalDataGridViewTextBoxColumn.HeaderText = "Kontroloval"
        Me.KontrolovalDataGridViewTextBoxColumn.Name = "KontrolovalDataGridViewTextBoxColumn"
        Me.KontrolovalDataGridViewTextBoxColumn.ReadOnly = True
        Me.KontrolovalDataGridViewTextBoxColumn.Width = 200
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Button2)
        Me.TabPage3.Controls.Add(Me.PovolenkyDataGridView)
        Me.TabPage3.Location = New System.Drawing.Point(4, 29)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1032, 621)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Povolenky"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button2.Location = New System.Drawing.Point(6, 6)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(230, 36)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "Detail povolenek"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'PovolenkyDataGridView
        '
        Me.PovolenkyDataGridView.AllowUserToAddRows = False
        Me.PovolenkyDataGridView.AllowUserToDeleteRows = False
        Me.PovolenkyDataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PovolenkyDataGridView.AutoGenerateColumns = False
        Me.PovolenkyDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PovolenkyDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.KuponDataGridViewTextBoxColumn, Me.DatumVydaniDataGridViewTextBoxColumn, Me.PlatnostOdDataGridViewTextBoxColumn, Me.PlatnostDoDataGridViewTextBoxColumn, Me.PovolenkuVydalDataGridViewTextBoxColumn, Me.VracenoDataGridViewCheckBoxColumn})
        Me.PovolenkyDataGridView.DataSource = Me.PovolenkyBindingSource
        Me.PovolenkyDataGridView.Location = New System.Drawing.Point(6, 48)
        Me.PovolenkyDataGridView.Name = "PovolenkyDataGridView"
        Me.PovolenkyDataGridView.ReadOnly = True
        Me.PovolenkyDataGridView.Size = New System.Drawing.Size(1016, 564)
        Me.PovolenkyDataGridView.TabIndex = 1
        '
        'KuponDataGridViewTextBoxColumn
        '
        Me.KuponDataGridViewTextBoxColumn.DataPropertyName = "Kupon"
        Me.KuponDataGridViewTextBoxColumn.HeaderText = "Kupon (známka)"
        Me.KuponDataGridViewTextBoxColumn.Name = "KuponDataGridViewTextBoxColumn"
        Me.KuponDataGridViewTextBoxColumn.ReadOnly = True
        Me.KuponDataGridViewTextBoxColumn.Width = 150
        '
        'DatumVydaniDataGridViewTextBoxColumn
        '
        Me.DatumVydaniDataGridViewTextBoxColumn.DataPropertyName = "DatumVydani"
        DataGridViewCellStyle3.Format = "d"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.DatumVydaniDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.DatumVydaniDataGridViewTextBoxColumn.HeaderText = "Vydána dne"
        Me.DatumVydaniDataGridViewTextBoxColumn.Name = "DatumVydaniDataGridViewTextBoxColumn"
        Me.DatumVydaniDataGridViewTextBoxColumn.ReadOnly = True
        Me.DatumVydaniDataGridViewTextBoxColumn.Width = 120
        '
        'PlatnostOdDataGridViewTextBoxColumn
        '
        Me.PlatnostOdDataGridViewTextBoxColumn.DataPropertyName = "PlatnostOd"
        DataGridViewCellStyle4.Format = "d"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.PlatnostOdDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle4
        Me.PlatnostOdDataGridViewTextBoxColumn.HeaderText = "Platnost od"
        Me.PlatnostOdDataGridViewTextBoxColumn.Name = "PlatnostOdDataGridViewTextBoxColumn"
        Me.PlatnostOdDataGridViewTextBoxColumn.ReadOnly = True
        Me.PlatnostOdDataGridViewTextBoxColumn.Width = 120
        '
        'PlatnostDoDataGridViewTextBoxColumn
        '
        Me.PlatnostDoDataGridViewTextBoxColumn.DataPropertyName = "PlatnostDo"
        DataGridViewCellStyle5.Format = "d"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.PlatnostDoDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle5
        Me.PlatnostDoDataGridViewTextBoxColumn.HeaderText = "Platnost do"
        Me.PlatnostDoDataGridViewTextBoxColumn.Name = "PlatnostDoDataGridViewTextBoxColumn"
        Me.PlatnostDoDataGridViewTextBoxColumn.ReadOnly = True
        Me.PlatnostDoDataGridViewTextBoxColumn.Width = 120
        '
        'PovolenkuVydalDataGridViewTextBoxColumn
        '
        Me.PovolenkuVydalDataGridViewTextBoxColumn.DataPropertyName = "PovolenkuVydal"
        Me.PovolenkuVydalDataGridViewTextBoxColumn.HeaderText = "Vydal"
        Me.PovolenkuVydalDataGridViewTextBoxColumn.Name = "PovolenkuVydalDataGridViewTextBoxColumn"
        Me.PovolenkuVydalDataGridViewTextBoxColumn.ReadOnly = True
        Me.PovolenkuVydalDataGridViewTextBoxColumn.Width = 300
        '
        'VracenoDataGridViewCheckBoxColumn
        '
        Me.VracenoDataGridViewCheckBoxColumn.DataPropertyName = "Vraceno"
        Me.VracenoDataGridViewCheckBoxColumn.HeaderText = "Vráceno"
        Me.VracenoDataGridViewCheckBoxColumn.Name = "VracenoDataGridViewCheckBoxColumn"
        Me.VracenoDataGridViewCheckBoxColumn.ReadOnly = True
        Me.VracenoDataGridViewCheckBoxColumn.Width = 80
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Button3)
        Me.TabPage7.Controls.Add(Me.Label3)
        Me.TabPage7.Controls.Add(Me.LabelPrijem)
        Me.TabPage7.Controls.Add(Me.Label16)
        Me.TabPage7.Controls.Add(Me.LabelVydej)
        Me.TabPage7.Controls.Add(Me.PlatbyDataGridView)
        Me.TabPage7.Location = New System.Drawing.Point(4, 29)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(1032, 621)
        Me.TabPage7.TabIndex = 3
        Me.TabPage7.Text = "Platby"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button3.Location = New System.Drawing.Point(6, 6)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(230, 36)
        Me.Button3.TabIndex = 0
        Me.Button3.Text = "Detail plateb"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(260, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 22)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Příjem"
        '
        'LabelPrijem
        '
        Me.LabelPrijem.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelPrijem.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelPrijem.Location = New System.Drawing.Point(325, 11)
        Me.LabelPrijem.Name = "LabelPrijem"
        Me.LabelPrijem.Size = New System.Drawing.Size(100, 24)
        Me.LabelPrijem.TabIndex = 2
        Me.LabelPrijem.Text = "0"
        Me.LabelPrijem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label16.Location = New System.Drawing.Point(450, 13)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(55, 22)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "Výdej"
        '
        'LabelVydej
        '
        Me.LabelVydej.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelVydej.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelVydej.Location = New System.Drawing.Point(510, 11)
        Me.LabelVydej.Name = "LabelVydej"
        Me.LabelVydej.Size = New System.Drawing.Size(100, 24)
        Me.LabelVydej.TabIndex = 4
        Me.LabelVydej.Text = "0"
        Me.LabelVydej.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PlatbyDataGridView
        '
        Me.PlatbyDataGridView.AllowUserToAddRows = False
        Me.PlatbyDataGridView.AllowUserToDeleteRows = False
        Me.PlatbyDataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PlatbyDataGridView.AutoGenerateColumns = False
        Me.PlatbyDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PlatbyDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DatumDataGridViewTextBoxColumn1, Me.TextPopis, Me.CastkaPrijemDataGridViewTextBoxColumn, Me.CastkaVydejDataGridViewTextBoxColumn, Me.Hotovost})
        Me.PlatbyDataGridView.DataSource = Me.PlatbyBindingSource
        Me.PlatbyDataGridView.Location = New System.Drawing.Point(6, 48)
        Me.PlatbyDataGridView.Name = "PlatbyDataGridView"
        Me.PlatbyDataGridView.ReadOnly = True
        Me.PlatbyDataGridView.Size = New System.Drawing.Size(1016, 564)
        Me.PlatbyDataGridView.TabIndex = 5
        '
        'DatumDataGridViewTextBoxColumn1
        '
        Me.DatumDataGridViewTextBoxColumn1.DataPropertyName = "Datum"
        DataGridViewCellStyle6.Format = "d"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.DatumDataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle6
        Me.DatumDataGridViewTextBoxColumn1.HeaderText = "Datum"
        Me.DatumDataGridViewTextBoxColumn1.Name = "DatumDataGridViewTextBoxColumn1"
        Me.DatumDataGridViewTextBoxColumn1.ReadOnly = True
        Me.DatumDataGridViewTextBoxColumn1.Width = 120
        '
        'TextPopis
        '
        Me.TextPopis.DataPropertyName = "TextPopis"
        Me.TextPopis.HeaderText = "Popis"
        Me.TextPopis.Name = "TextPopis"
        Me.TextPopis.ReadOnly = True
        Me.TextPopis.Width = 300
        '
        'CastkaPrijemDataGridViewTextBoxColumn
        '
        Me.CastkaPrijemDataGridViewTextBoxColumn.DataPropertyName = "CastkaPrijem"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.CastkaPrijemDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle7
        Me.CastkaPrijemDataGridViewTextBoxColumn.HeaderText = "Příjem"
        Me.CastkaPrijemDataGridViewTextBoxColumn.Name = "CastkaPrijemDataGridViewTextBoxColumn"
        Me.CastkaPrijemDataGridViewTextBoxColumn.ReadOnly = True
        Me.CastkaPrijemDataGridViewTextBoxColumn.Width = 120
        '
        'CastkaVydejDataGridViewTextBoxColumn
        '
        Me.CastkaVydejDataGridViewTextBoxColumn.DataPropertyName = "CastkaVydej"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.CastkaVydejDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle8
        Me.CastkaVydejDataGridViewTextBoxColumn.HeaderText = "Výdej"
        Me.CastkaVydejDataGridViewTextBoxColumn.Name = "CastkaVydejDataGridViewTextBoxColumn"
        Me.CastkaVydejDataGridViewTextBoxColumn.ReadOnly = True
        Me.CastkaVydejDataGridViewTextBoxColumn.Width = 120
        '
        'Hotovost
        '
        Me.Hotovost.DataPropertyName = "Hotovost"
        Me.Hotovost.HeaderText = "Hotovost"
        Me.Hotovost.Name = "Hotovost"
        Me.Hotovost.ReadOnly = True
        Me.Hotovost.Width = 90
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Button4)
        Me.TabPage8.Controls.Add(Me.Label18)
        Me.TabPage8.Controls.Add(Me.LabelCelkemDochazky)
        Me.TabPage8.Controls.Add(Me.LabelCelkemKS)
        Me.TabPage8.Controls.Add(Me.LabelCelkemKG)
        Me.TabPage8.Controls.Add(Me.UlovkyDataGridView)
        Me.TabPage8.Location = New System.Drawing.Point(4, 29)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(1032, 621)
        Me.TabPage8.TabIndex = 4
        Me.TabPage8.Text = "Úlovky"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button4.Location = New System.Drawing.Point(6, 6)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(230, 36)
        Me.Button4.TabIndex = 0
        Me.Button4.Text = "Detail úlovků"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label18.Location = New System.Drawing.Point(260, 13)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(215, 22)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "Celkem docházky / ks / kg"
        '
        'LabelCelkemDochazky
        '
        Me.LabelCelkemDochazky.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelCelkemDochazky.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelCelkemDochazky.Location = New System.Drawing.Point(480, 11)
        Me.LabelCelkemDochazky.Name = "LabelCelkemDochazky"
        Me.LabelCelkemDochazky.Size = New System.Drawing.Size(70, 24)
        Me.LabelCelkemDochazky.TabIndex = 2
        Me.LabelCelkemDochazky.Text = "0"
        Me.LabelCelkemDochazky.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelCelkemKS
        '
        Me.LabelCelkemKS.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelCelkemKS.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelCelkemKS.Location = New System.Drawing.Point(555, 11)
        Me.LabelCelkemKS.Name = "LabelCelkemKS"
        Me.LabelCelkemKS.Size = New System.Drawing.Size(70, 24)
        Me.LabelCelkemKS.TabIndex = 3
        Me.LabelCelkemKS.Text = "0"
        Me.LabelCelkemKS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelCelkemKG
        '
        Me.LabelCelkemKG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelCelkemKG.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelCelkemKG.Location = New System.Drawing.Point(630, 11)
        Me.LabelCelkemKG.Name = "LabelCelkemKG"
        Me.LabelCelkemKG.Size = New System.Drawing.Size(80, 24)
        Me.LabelCelkemKG.TabIndex = 4
        Me.LabelCelkemKG.Text = "0"
        Me.LabelCelkemKG.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UlovkyDataGridView
        '
        Me.UlovkyDataGridView.AllowUserToAddRows = False
        Me.UlovkyDataGridView.AllowUserToDeleteRows = False
        Me.UlovkyDataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UlovkyDataGridView.AutoGenerateColumns = False
        Me.UlovkyDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.UlovkyDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RevirDataGridViewTextBoxColumn, Me.PodrevirDataGridViewTextBoxColumn, Me.KuponDataGridViewTextBoxColumn1, Me.DochazkyDataGridViewTextBoxColumn, Me.CelkemKSDataGridViewTextBoxColumn, Me.CelkemKGDataGridViewTextBoxColumn})
        Me.UlovkyDataGridView.DataSource = Me.UlovkyBindingSource
        Me.UlovkyDataGridView.Location = New System.Drawing.Point(6, 48)
        Me.UlovkyDataGridView.Name = "UlovkyDataGridView"
        Me.UlovkyDataGridView.ReadOnly = True
        Me.UlovkyDataGridView.Size = New System.Drawing.Size(1016, 564)
        Me.UlovkyDataGridView.TabIndex = 5
        '
        'RevirDataGridViewTextBoxColumn
        '
        Me.RevirDataGridViewTextBoxColumn.DataPropertyName = "Revir"
        Me.RevirDataGridViewTextBoxColumn.HeaderText = "Revír"
        Me.RevirDataGridViewTextBoxColumn.Name = "RevirDataGridViewTextBoxColumn"
        Me.RevirDataGridViewTextBoxColumn.ReadOnly = True
        Me.RevirDataGridViewTextBoxColumn.Width = 120
        '
        'PodrevirDataGridViewTextBoxColumn
        '
        Me.PodrevirDataGridViewTextBoxColumn.DataPropertyName = "Podrevir"
        Me.PodrevirDataGridViewTextBoxColumn.HeaderText = "Podrevír"
        Me.PodrevirDataGridViewTextBoxColumn.Name = "PodrevirDataGridViewTextBoxColumn"
        Me.PodrevirDataGridViewTextBoxColumn.ReadOnly = True
        Me.PodrevirDataGridViewTextBoxColumn.Width = 100
        '
        'KuponDataGridViewTextBoxColumn1
        '
        Me.KuponDataGridViewTextBoxColumn1.DataPropertyName = "Kupon"
        Me.KuponDataGridViewTextBoxColumn1.HeaderText = "Kupon"
        Me.KuponDataGridViewTextBoxColumn1.Name = "KuponDataGridViewTextBoxColumn1"
        Me.KuponDataGridViewTextBoxColumn1.ReadOnly = True
        Me.KuponDataGridViewTextBoxColumn1.Width = 150
        '
        'DochazkyDataGridViewTextBoxColumn
        '
        Me.DochazkyDataGridViewTextBoxColumn.DataPropertyName = "Dochazky"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.NullValue = Nothing
        Me.DochazkyDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle9
        Me.DochazkyDataGridViewTextBoxColumn.HeaderText = "Docházky"
        Me.DochazkyDataGridViewTextBoxColumn.Name = "DochazkyDataGridViewTextBoxColumn"
        Me.DochazkyDataGridViewTextBoxColumn.ReadOnly = True
        Me.DochazkyDataGridViewTextBoxColumn.Width = 100
        '
        'CelkemKSDataGridViewTextBoxColumn
        '
        Me.CelkemKSDataGridViewTextBoxColumn.DataPropertyName = "CelkemKS"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.NullValue = Nothing
        Me.CelkemKSDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle10
        Me.CelkemKSDataGridViewTextBoxColumn.HeaderText = "Celkem ks"
        Me.CelkemKSDataGridViewTextBoxColumn.Name = "CelkemKSDataGridViewTextBoxColumn"
        Me.CelkemKSDataGridViewTextBoxColumn.ReadOnly = True
        Me.CelkemKSDataGridViewTextBoxColumn.Width = 100
        '
        'CelkemKGDataGridViewTextBoxColumn
        '
        Me.CelkemKGDataGridViewTextBoxColumn.DataPropertyName = "CelkemKG"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N1"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.CelkemKGDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle11
        Me.CelkemKGDataGridViewTextBoxColumn.HeaderText = "Celkem kg"
        Me.CelkemKGDataGridViewTextBoxColumn.Name = "CelkemKGDataGridViewTextBoxColumn"
        Me.CelkemKGDataGridViewTextBoxColumn.ReadOnly = True
        Me.CelkemKGDataGridViewTextBoxColumn.Width = 100
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Button8)
        Me.TabPage9.Controls.Add(Me.MimoradneUlovkyDataGridView)
        Me.TabPage9.Location = New System.Drawing.Point(4, 29)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(1032, 621)
        Me.TabPage9.TabIndex = 5
        Me.TabPage9.Text = "Mimořádné úlovky"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button8.Location = New System.Drawing.Point(6, 6)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(230, 36)
        Me.Button8.TabIndex = 0
        Me.Button8.Text = "Mimořádné úlovky člena"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'MimoradneUlovkyDataGridView
        '
        Me.MimoradneUlovkyDataGridView.AllowUserToAddRows = False
        Me.MimoradneUlovkyDataGridView.AllowUserToDeleteRows = False
        Me.MimoradneUlovkyDataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MimoradneUlovkyDataGridView.AutoGenerateColumns = False
        Me.MimoradneUlovkyDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.MimoradneUlovkyDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RybaDataGridViewTextBoxColumn, Me.HmotnostDataGridViewTextBoxColumn, Me.DelkaDataGridViewTextBoxColumn, Me.RevirDataGridViewTextBoxColumn1, Me.DatumDataGridViewTextBoxColumn5})
        Me.MimoradneUlovkyDataGridView.DataSource = Me.MimoradneUlovkyBindingSource
        Me.MimoradneUlovkyDataGridView.Location = New System.Drawing.Point(6, 48)
        Me.MimoradneUlovkyDataGridView.Name = "MimoradneUlovkyDataGridView"
        Me.MimoradneUlovkyDataGridView.ReadOnly = True
        Me.MimoradneUlovkyDataGridView.Size = New System.Drawing.Size(1016, 564)
        Me.MimoradneUlovkyDataGridView.TabIndex = 1
        '
        'RybaDataGridViewTextBoxColumn
        '
        Me.RybaDataGridViewTextBoxColumn.DataPropertyName = "Ryba"
        Me.RybaDataGridViewTextBoxColumn.HeaderText = "Ryba"
        Me.RybaDataGridViewTextBoxColumn.Name = "RybaDataGridViewTextBoxColumn"
        Me.RybaDataGridViewTextBoxColumn.ReadOnly = True
        Me.RybaDataGridViewTextBoxColumn.Width = 250
        '
        'HmotnostDataGridViewTextBoxColumn
        '
        Me.HmotnostDataGridViewTextBoxColumn.DataPropertyName = "Hmotnost"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N2"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.HmotnostDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle12
        Me.HmotnostDataGridViewTextBoxColumn.HeaderText = "Hmotnost (kg)"
        Me.HmotnostDataGridViewTextBoxColumn.Name = "HmotnostDataGridViewTextBoxColumn"
        Me.HmotnostDataGridViewTextBoxColumn.ReadOnly = True
        Me.HmotnostDataGridViewTextBoxColumn.Width = 130
        '
        'DelkaDataGridViewTextBoxColumn
        '
        Me.DelkaDataGridViewTextBoxColumn.DataPropertyName = "Delka"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.NullValue = Nothing
        Me.DelkaDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle13
        Me.DelkaDataGridViewTextBoxColumn.HeaderText = "Délka (cm)"
        Me.DelkaDataGridViewTextBoxColumn.Name = "DelkaDataGridViewTextBoxColumn"
        Me.DelkaDataGridViewTextBoxColumn.ReadOnly = True
        Me.DelkaDataGridViewTextBoxColumn.Width = 130
        '
        'RevirDataGridViewTextBoxColumn1
        '
        Me.RevirDataGridViewTextBoxColumn1.DataPropertyName = "Revir"
        Me.RevirDataGridViewTextBoxColumn1.HeaderText = "Revír"
        Me.RevirDataGridViewTextBoxColumn1.Name = "RevirDataGridViewTextBoxColumn1"
        Me.RevirDataGridViewTextBoxColumn1.ReadOnly = True
        Me.RevirDataGridViewTextBoxColumn1.Width = 120
        '
        'DatumDataGridViewTextBoxColumn5
        '
        Me.DatumDataGridViewTextBoxColumn5.DataPropertyName = "Datum"
        DataGridViewCellStyle14.Format = "d"
        DataGridViewCellStyle14.NullValue = Nothing
        Me.DatumDataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle14
        Me.DatumDataGridViewTextBoxColumn5.HeaderText = "Datum"
        Me.DatumDataGridViewTextBoxColumn5.Name = "DatumDataGridViewTextBoxColumn5"
        Me.DatumDataGridViewTextBoxColumn5.ReadOnly = True
        Me.DatumDataGridViewTextBoxColumn5.Width = 120
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Button5)
        Me.TabPage4.Controls.Add(Me.KarnaOpatreniDataGridView)
        Me.TabPage4.Location = New System.Drawing.Point(4, 29)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(1032, 621)
        Me.TabPage4.TabIndex = 6
        Me.TabPage4.Text = "Kárná opatření"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button5.Location = New System.Drawing.Point(6, 6)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(230, 36)
        Me.Button5.TabIndex = 0
        Me.Button5.Text = "Detail kárných opatření"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'KarnaOpatreniDataGridView
        '
        Me.KarnaOpatreniDataGridView.AllowUserToAddRows = False
        Me.KarnaOpatreniDataGridView.AllowUserToDeleteRows = False
        Me.KarnaOpatreniDataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KarnaOpatreniDataGridView.AutoGenerateColumns = False
        Me.KarnaOpatreniDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.KarnaOpatreniDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DatumDataGridViewTextBoxColumn2, Me.PlatiDoDataGridViewTextBoxColumn, Me.OpatreniDataGridViewTextBoxColumn})
        Me.KarnaOpatreniDataGridView.DataSource = Me.KarnaOpatreniBindingSource
        Me.KarnaOpatreniDataGridView.Location = New System.Drawing.Point(6, 48)
        Me.KarnaOpatreniDataGridView.Name = "KarnaOpatreniDataGridView"
        Me.KarnaOpatreniDataGridView.ReadOnly = True
        Me.KarnaOpatreniDataGridView.Size = New System.Drawing.Size(1016, 564)
        Me.KarnaOpatreniDataGridView.TabIndex = 1
        '
        'DatumDataGridViewTextBoxColumn2
        '
        Me.DatumDataGridViewTextBoxColumn2.DataPropertyName = "Datum"
        DataGridViewCellStyle15.Format = "d"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.DatumDataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle15
        Me.DatumDataGridViewTextBoxColumn2.HeaderText = "Datum"
        Me.DatumDataGridViewTextBoxColumn2.Name = "DatumDataGridViewTextBoxColumn2"
        Me.DatumDataGridViewTextBoxColumn2.ReadOnly = True
        Me.DatumDataGridViewTextBoxColumn2.Width = 120
        '
        'PlatiDoDataGridViewTextBoxColumn
        '
        Me.PlatiDoDataGridViewTextBoxColumn.DataPropertyName = "PlatiDo"
        DataGridViewCellStyle16.Format = "d"
        DataGridViewCellStyle16.NullValue = Nothing
        Me.PlatiDoDataGridViewTextBoxColumn.DefaultCellStyle = DataGridViewCellStyle16
        Me.PlatiDoDataGridViewTextBoxColumn.HeaderText = "Platí do"
        Me.PlatiDoDataGridViewTextBoxColumn.Name = "PlatiDoDataGridViewTextBoxColumn"
        Me.PlatiDoDataGridViewTextBoxColumn.ReadOnly = True
        Me.PlatiDoDataGridViewTextBoxColumn.Width = 120
        '
        'OpatreniDataGridViewTextBoxColumn
        '
        Me.OpatreniDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.OpatreniDataGridViewTextBoxColumn.DataPropertyName = "Opatreni"
        Me.OpatreniDataGridViewTextBoxColumn.HeaderText = "Opatření"
        Me.OpatreniDataGridViewTextBoxColumn.Name = "OpatreniDataGridViewTextBoxColumn"
        Me.OpatreniDataGridViewTextBoxColumn.ReadOnly = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Button6)
        Me.TabPage5.Controls.Add(Me.VyznamenaniDataGridView)
        Me.TabPage5.Location = New System.Drawing.Point(4, 29)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(1032, 621)
        Me.TabPage5.TabIndex = 7
        Me.TabPage5.Text = "Vyznamenání"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button6.Location = New System.Drawing.Point(6, 6)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(230, 36)
        Me.Button6.TabIndex = 0
        Me.Button6.Text = "Detail vyznamenání"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'VyznamenaniDataGridView
        '
        Me.VyznamenaniDataGridView.AllowUserToAddRows = False
        Me.VyznamenaniDataGridView.AllowUserToDeleteRows = False
        Me.VyznamenaniDataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VyznamenaniDataGridView.AutoGenerateColumns = False
        Me.VyznamenaniDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.VyznamenaniDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DatumDataGridViewTextBoxColumn3, Me.VyznamenaniDataGridViewTextBoxColumn, Me.DuvodDataGridViewTextBoxColumn1})
        Me.VyznamenaniDataGridView.DataSource = Me.VyznamenaniBindingSource
        Me.VyznamenaniDataGridView.Location = New System.Drawing.Point(6, 48)
        Me.VyznamenaniDataGridView.Name = "VyznamenaniDataGridView"
        Me.VyznamenaniDataGridView.ReadOnly = True
        Me.VyznamenaniDataGridView.Size = New System.Drawing.Size(1016, 564)
        Me.VyznamenaniDataGridView.TabIndex = 1
        '
        'DatumDataGridViewTextBoxColumn3
        '
        Me.DatumDataGridViewTextBoxColumn3.DataPropertyName = "Datum"
        DataGridViewCellStyle17.Format = "d"
        DataGridViewCellStyle17.NullValue = Nothing
        Me.DatumDataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle17
        Me.DatumDataGridViewTextBoxColumn3.HeaderText = "Datum"
        Me.DatumDataGridViewTextBoxColumn3.Name = "DatumDataGridViewTextBoxColumn3"
        Me.DatumDataGridViewTextBoxColumn3.ReadOnly = True
        Me.DatumDataGridViewTextBoxColumn3.Width = 120
        '
        'VyznamenaniDataGridViewTextBoxColumn
        '
        Me.VyznamenaniDataGridViewTextBoxColumn.DataPropertyName = "Vyznamenani"
        Me.VyznamenaniDataGridViewTextBoxColumn.HeaderText = "Vyznamenání"
        Me.VyznamenaniDataGridViewTextBoxColumn.Name = "VyznamenaniDataGridViewTextBoxColumn"
        Me.VyznamenaniDataGridViewTextBoxColumn.ReadOnly = True
        Me.VyznamenaniDataGridViewTextBoxColumn.Width = 350
        '
        'DuvodDataGridViewTextBoxColumn1
        '
        Me.DuvodDataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DuvodDataGridViewTextBoxColumn1.DataPropertyName = "Duvod"
        Me.DuvodDataGridViewTextBoxColumn1.HeaderText = "Důvod"
        Me.DuvodDataGridViewTextBoxColumn1.Name = "DuvodDataGridViewTextBoxColumn1"
        Me.DuvodDataGridViewTextBoxColumn1.ReadOnly = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.Button7)
        Me.TabPage6.Controls.Add(Me.PoznamkyDataGridView)
        Me.TabPage6.Location = New System.Drawing.Point(4, 29)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(1032, 621)
        Me.TabPage6.TabIndex = 8
        Me.TabPage6.Text = "Poznámky"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button7.Location = New System.Drawing.Point(6, 6)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(230, 36)
        Me.Button7.TabIndex = 0
        Me.Button7.Text = "Detail poznámek"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'PoznamkyDataGridView
        '
        Me.PoznamkyDataGridView.AllowUserToAddRows = False
        Me.PoznamkyDataGridView.AllowUserToDeleteRows = False
        Me.PoznamkyDataGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PoznamkyDataGridView.AutoGenerateColumns = False
        Me.PoznamkyDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PoznamkyDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DatumDataGridViewTextBoxColumn4, Me.PoznamkaDataGridViewTextBoxColumn})
        Me.PoznamkyDataGridView.DataSource = Me.PoznamkyBindingSource
        Me.PoznamkyDataGridView.Location = New System.Drawing.Point(6, 48)
        Me.PoznamkyDataGridView.Name = "PoznamkyDataGridView"
        Me.PoznamkyDataGridView.ReadOnly = True
        Me.PoznamkyDataGridView.Size = New System.Drawing.Size(1016, 564)
        Me.PoznamkyDataGridView.TabIndex = 1
        '
        'DatumDataGridViewTextBoxColumn4
        '
        Me.DatumDataGridViewTextBoxColumn4.DataPropertyName = "Datum"
        DataGridViewCellStyle18.Format = "d"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.DatumDataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle18
        Me.DatumDataGridViewTextBoxColumn4.HeaderText = "Datum"
        Me.DatumDataGridViewTextBoxColumn4.Name = "DatumDataGridViewTextBoxColumn4"
        Me.DatumDataGridViewTextBoxColumn4.ReadOnly = True
        Me.DatumDataGridViewTextBoxColumn4.Width = 120
        '
        'PoznamkaDataGridViewTextBoxColumn
        '
        Me.PoznamkaDataGridViewTextBoxColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.PoznamkaDataGridViewTextBoxColumn.DataPropertyName = "Poznamka"
        Me.PoznamkaDataGridViewTextBoxColumn.HeaderText = "Poznámka"
        Me.PoznamkaDataGridViewTextBoxColumn.Name = "PoznamkaDataGridViewTextBoxColumn"
        Me.PoznamkaDataGridViewTextBoxColumn.ReadOnly = True
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.DataGridViewStaraData)
        Me.TabPage10.Location = New System.Drawing.Point(4, 29)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(1032, 621)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "Starší data"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'DataGridViewStaraData
        '
        Me.DataGridViewStaraData.AllowUserToAddRows = False
        Me.DataGridViewStaraData.AllowUserToDeleteRows = False
        Me.DataGridViewStaraData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridViewStaraData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewStaraData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Rok, Me.Skupina, Me.VekovaSkupina, Me.StavClenstvi, Me.BrigadniOmezeni, Me.ClenskaZnamka, Me.Brigady, Me.NevraceneVykazy, Me.Ulovky})
        Me.DataGridViewStaraData.Location = New System.Drawing.Point(6, 6)
        Me.DataGridViewStaraData.Name = "DataGridViewStaraData"
        Me.DataGridViewStaraData.ReadOnly = True
        Me.DataGridViewStaraData.Size = New System.Drawing.Size(1016, 606)
        Me.DataGridViewStaraData.TabIndex = 0
        '
        'Rok
        '
        Me.Rok.HeaderText = "Rok"
        Me.Rok.Name = "Rok"
        Me.Rok.ReadOnly = True
        Me.Rok.Width = 70
        '
        'Skupina
        '
        Me.Skupina.HeaderText = "Skupina"
        Me.Skupina.Name = "Skupina"
        Me.Skupina.ReadOnly = True
        Me.Skupina.Width = 120
        '
        'VekovaSkupina
        '
        Me.VekovaSkupina.HeaderText = "Věková skupina"
        Me.VekovaSkupina.Name = "VekovaSkupina"
        Me.VekovaSkupina.ReadOnly = True
        Me.VekovaSkupina.Width = 120
        '
        'StavClenstvi
        '
        Me.StavClenstvi.HeaderText = "Stav členství"
        Me.StavClenstvi.Name = "StavClenstvi"
        Me.StavClenstvi.ReadOnly = True
        Me.StavClenstvi.Width = 110
        '
        'BrigadniOmezeni
        '
        Me.BrigadniOmezeni.HeaderText = "Brigádní omezení"
        Me.BrigadniOmezeni.Name = "BrigadniOmezeni"
        Me.BrigadniOmezeni.ReadOnly = True
        Me.BrigadniOmezeni.Width = 120
        '
        'ClenskaZnamka
        '
        Me.ClenskaZnamka.HeaderText = "Členská známka"
        Me.ClenskaZnamka.Name = "ClenskaZnamka"
        Me.ClenskaZnamka.ReadOnly = True
        Me.ClenskaZnamka.Width = 100
        '
        'Brigady
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N2"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.Brigady.DefaultCellStyle = DataGridViewCellStyle19
        Me.Brigady.HeaderText = "Brigády (hod.)"
        Me.Brigady.Name = "Brigady"
        Me.Brigady.ReadOnly = True
        Me.Brigady.Width = 110
        '
        'NevraceneVykazy
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.NullValue = Nothing
        Me.NevraceneVykazy.DefaultCellStyle = DataGridViewCellStyle20
        Me.NevraceneVykazy.HeaderText = "Nevrácené výkazy"
        Me.NevraceneVykazy.Name = "NevraceneVykazy"
        Me.NevraceneVykazy.ReadOnly = True
        Me.NevraceneVykazy.Width = 110
        '
        'Ulovky
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Format = "N2"
        DataGridViewCellStyle21.NullValue = Nothing
        Me.Ulovky.DefaultCellStyle = DataGridViewCellStyle21
        Me.Ulovky.HeaderText = "Úlovky (kg)"
        Me.Ulovky.Name = "Ulovky"
        Me.Ulovky.ReadOnly = True
        Me.Ulovky.Width = 100
        '
        'BrigadyBindingSource
        '
        ' DataSource before DataMember: Mono clears a DataMember that the DataSource does not offer yet.
        Me.BrigadyBindingSource.DataSource = Me.CleniBindingSource
        Me.BrigadyBindingSource.DataMember = "Cleni_Brigady"
        '
        'BrigadyTableAdapter
        '
        Me.BrigadyTableAdapter.ClearBeforeFill = True
        '
        'PovolenkyBindingSource
        '
        Me.PovolenkyBindingSource.DataSource = Me.CleniBindingSource
        Me.PovolenkyBindingSource.DataMember = "Cleni_Povolenky"
        '
        'PovolenkyTableAdapter
        '
        Me.PovolenkyTableAdapter.ClearBeforeFill = True
        '
        'PlatbyBindingSource
        '
        Me.PlatbyBindingSource.DataSource = Me.CleniBindingSource
        Me.PlatbyBindingSource.DataMember = "Cleni_Platby"
        '
        'PlatbyTableAdapter
        '
        Me.PlatbyTableAdapter.ClearBeforeFill = True
        '
        'UlovkyBindingSource
        '
        Me.UlovkyBindingSource.DataSource = Me.CleniBindingSource
        Me.UlovkyBindingSource.DataMember = "Cleni_Ulovky"
        '
        'UlovkyTableAdapter
        '
        Me.UlovkyTableAdapter.ClearBeforeFill = True
        '
        'KarnaOpatreniBindingSource
        '
        Me.KarnaOpatreniBindingSource.DataSource = Me.CleniBindingSource
        Me.KarnaOpatreniBindingSource.DataMember = "Cleni_KarnaOpatreni"
        '
        'KarnaOpatreniTableAdapter
        '
        Me.KarnaOpatreniTableAdapter.ClearBeforeFill = True
        '
        'VyznamenaniBindingSource
        '
        Me.VyznamenaniBindingSource.DataSource = Me.CleniBindingSource
        Me.VyznamenaniBindingSource.DataMember = "Cleni_Vyznamenani"
        '
        'VyznamenaniTableAdapter
        '
        Me.VyznamenaniTableAdapter.ClearBeforeFill = True
        '
        'PoznamkyBindingSource
        '
        Me.PoznamkyBindingSource.DataSource = Me.CleniBindingSource
        Me.PoznamkyBindingSource.DataMember = "Cleni_Poznamky"
        '
        'PoznamkyTableAdapter
        '
        Me.PoznamkyTableAdapter.ClearBeforeFill = True
        '
        'MimoradneUlovkyBindingSource
        '
        Me.MimoradneUlovkyBindingSource.DataSource = Me.CleniBindingSource
        Me.MimoradneUlovkyBindingSource.DataMember = "Cleni_MimoradneUlovky"
        '
        'MimoradneUlovkyTableAdapter
        '
        Me.MimoradneUlovkyTableAdapter.ClearBeforeFill = True
        '
        'KartyClenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1040, 750)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.LabelUlozeno)
        Me.Controls.Add(Me.TextBoxCtecka)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.ComboBoxHledejCisloLegitimace)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.ComboBoxHledejPrijmeni)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.CisloLegitimaceLabel)
        Me.Controls.Add(LegitimaceLabel)
        Me.Controls.Add(Me.CleniBindingNavigator)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "KartyClenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Karty členů"
        CType(Me.KartyClenuDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CleniBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BrigadyBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PovolenkyBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlatbyBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UlovkyBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KarnaOpatreniBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VyznamenaniBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PoznamkyBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MimoradneUlovkyBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CleniBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CleniBindingNavigator.ResumeLayout(False)
        Me.CleniBindingNavigator.PerformLayout()
        CType(Me.BrigadyDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PovolenkyDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlatbyDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UlovkyDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MimoradneUlovkyDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KarnaOpatreniDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VyznamenaniDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PoznamkyDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewStaraData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents KartyClenuDataSet As KartyClenuDataSet
    Friend WithEvents CleniBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CleniTableAdapter As KartyClenuDataSetTableAdapters.CleniTableAdapter
    Friend WithEvents TableAdapterManager As KartyClenuDataSetTableAdapters.TableAdapterManager
    Friend WithEvents CleniBindingNavigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CleniBindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FiltrSmartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TitulPredTextBox As System.Windows.Forms.TextBox
    Friend WithEvents JmenoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PrijmeniTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TitulZaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DatumNarozeniTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents MestoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TelefonTextBox As System.Windows.Forms.TextBox
    Friend WithEvents EmailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Znamka2025CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Znamka2024CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Znamka2023CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Znamka2022CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Znamka2021CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Znamka2020CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Znamka2019CheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxHledejPrijmeni As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxHledejCisloLegitimace As System.Windows.Forms.ComboBox
    Friend WithEvents FiltrSmartToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UliceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ZenaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ZnackaCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents ListekPlatnostTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ListekCisloTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ListekVydalComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents StavClenstvi2025ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents StavClenstvi2024ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents StavClenstvi2023ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents StavClenstvi2022ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents StavClenstvi2021ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents StavClenstvi2020ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents StavClenstvi2019ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents VekovaSkupina2025ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents VekovaSkupina2024ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents VekovaSkupina2023ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents VekovaSkupina2022ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents VekovaSkupina2021ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents VekovaSkupina2020ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents VekovaSkupina2019ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Skupina2025ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Skupina2024ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Skupina2023ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Skupina2022ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Skupina2021ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Skupina2020ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Skupina2019ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents BrigadniOmezeni2025ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents BrigadniOmezeni2024ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents BrigadniOmezeni2023ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents BrigadniOmezeni2022ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents BrigadniOmezeni2021ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents BrigadniOmezeni2020ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents BrigadniOmezeni2019ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents CPTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents PlatceBrigadCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents BrigadniVyuzitiTextBox As TextBox
    Friend WithEvents BrigadyBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents BrigadyTableAdapter As KartyClenuDataSetTableAdapters.BrigadyTableAdapter
    Friend WithEvents BrigadyDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents ClenOdRokuTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PSCTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents HodinyDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DatumDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FormaPlneniDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MistoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PraceDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KontrolovalDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PovolenkyBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents PovolenkyTableAdapter As KartyClenuDataSetTableAdapters.PovolenkyTableAdapter
    Friend WithEvents PovolenkyDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents PlatbyBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents PlatbyTableAdapter As KartyClenuDataSetTableAdapters.PlatbyTableAdapter
    Friend WithEvents PlatbyDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents KuponDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DatumVydaniDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PlatnostOdDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PlatnostDoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PovolenkuVydalDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VracenoDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents UlovkyBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents UlovkyTableAdapter As KartyClenuDataSetTableAdapters.UlovkyTableAdapter
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents UlovkyDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents KarnaOpatreniBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KarnaOpatreniTableAdapter As KartyClenuDataSetTableAdapters.KarnaOpatreniTableAdapter
    Friend WithEvents KarnaOpatreniDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents VyznamenaniBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents VyznamenaniTableAdapter As KartyClenuDataSetTableAdapters.VyznamenaniTableAdapter
    Friend WithEvents VyznamenaniDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents PoznamkyBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents PoznamkyTableAdapter As KartyClenuDataSetTableAdapters.PoznamkyTableAdapter
    Friend WithEvents PoznamkyDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents DatumDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PlatiDoDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents OpatreniDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents DatumDataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents VyznamenaniDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents DuvodDataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DatumDataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents PoznamkaDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents Label2 As Label
    Friend WithEvents LabelCelkemHodin As Label
    Friend WithEvents LabelStav As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents LabelPovinnost As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents LabelVydej As Label
    Friend WithEvents LabelPrijem As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents TextDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LabelCelkemKG As System.Windows.Forms.Label
    Friend WithEvents LabelCelkemKS As System.Windows.Forms.Label
    Friend WithEvents LabelCelkemDochazky As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents RevirDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PodrevirDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KuponDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DochazkyDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CelkemKSDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CelkemKGDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ObsluhaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CisloLegitimaceLabel As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents TiskToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BrigádníPrůkazToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ČlenskýPrůkazToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VšechnyKartyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DatumDataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents TextPopis As DataGridViewTextBoxColumn
    Friend WithEvents CastkaPrijemDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents CastkaVydejDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents Hotovost As DataGridViewCheckBoxColumn
    Friend WithEvents LabelVekClena As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents TextBoxCtecka As TextBox
    Friend WithEvents NálepkaČlenskéhoPrůkazuToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents UpozorneniTextBox As TextBox
    Friend WithEvents lblUlovky2025 As Label
    Friend WithEvents lblNevraceneSumare2025 As Label
    Friend WithEvents lblBrigady2025 As Label
    Friend WithEvents lblUlovky2024 As Label
    Friend WithEvents lblNevraceneSumare2024 As Label
    Friend WithEvents lblBrigady2024 As Label
    Friend WithEvents lblUlovky2023 As Label
    Friend WithEvents lblNevraceneSumare2023 As Label
    Friend WithEvents lblBrigady2023 As Label
    Friend WithEvents lblUlovky2022 As Label
    Friend WithEvents lblNevraceneSumare2022 As Label
    Friend WithEvents lblBrigady2022 As Label
    Friend WithEvents lblUlovky2021 As Label
    Friend WithEvents lblNevraceneSumare2021 As Label
    Friend WithEvents lblBrigady2021 As Label
    Friend WithEvents lblUlovky2020 As Label
    Friend WithEvents lblNevraceneSumare2020 As Label
    Friend WithEvents lblBrigady2020 As Label
    Friend WithEvents lblUlovky2019 As Label
    Friend WithEvents lblNevraceneSumare2019 As Label
    Friend WithEvents lblBrigady2019 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents ButtonData As Button
    Friend WithEvents KartaČlenaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AdresaNaObálkuToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DalšíVSítiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ZměnyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VěkovéSkupinyToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents PřenosNastaveníToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ZáznamVráceníVýkazuToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ČRSToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MRSToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PrávoČlenaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BýtVymazánToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BýtInformovánToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LabelUlozeno As Label
    Friend WithEvents KartaČlenaToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents PovolenkyÚlovkyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TabPage9 As TabPage
    Friend WithEvents MimoradneUlovkyBindingSource As BindingSource
    Friend WithEvents MimoradneUlovkyTableAdapter As KartyClenuDataSetTableAdapters.MimoradneUlovkyTableAdapter
    Friend WithEvents MimoradneUlovkyDataGridView As DataGridView
    Friend WithEvents Button8 As Button
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents GDPRCheckBox As CheckBox
    Friend WithEvents GDPRplusCheckBox As CheckBox
    Friend WithEvents TabPage10 As TabPage
    Friend WithEvents DataGridViewStaraData As DataGridView
    Friend WithEvents Rok As DataGridViewTextBoxColumn
    Friend WithEvents Skupina As DataGridViewTextBoxColumn
    Friend WithEvents VekovaSkupina As DataGridViewTextBoxColumn
    Friend WithEvents StavClenstvi As DataGridViewTextBoxColumn
    Friend WithEvents BrigadniOmezeni As DataGridViewTextBoxColumn
    Friend WithEvents ClenskaZnamka As DataGridViewTextBoxColumn
    Friend WithEvents Brigady As DataGridViewTextBoxColumn
    Friend WithEvents NevraceneVykazy As DataGridViewTextBoxColumn
    Friend WithEvents Ulovky As DataGridViewTextBoxColumn
    Friend WithEvents RybaDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents HmotnostDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents DelkaDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents RevirDataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DatumDataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Private TempCleniDataTable As New KartyClenuDataSet.CleniDataTable
End Class
