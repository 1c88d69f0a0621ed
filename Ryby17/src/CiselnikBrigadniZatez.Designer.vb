<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class CiselnikBrigadniZatez
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Zena2014Label As System.Windows.Forms.Label
        Dim Dite2014Label As System.Windows.Forms.Label
        Dim Funkcionar2014Label As System.Windows.Forms.Label
        Dim Sponzor2014Label As System.Windows.Forms.Label
        Dim Duchodce2014Label As System.Windows.Forms.Label
        Dim ZTP2014Label As System.Windows.Forms.Label
        Dim Invalida2014Label As System.Windows.Forms.Label
        Dim Zadne2014Label As System.Windows.Forms.Label
        Dim DorostLabel1 As System.Windows.Forms.Label
        Dim OsvobozenLabel1 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CiselnikBrigadniZatez))
        Me.BrigadniZatezDataSet = New Ryby17.BrigadniZatezDataSet()
        Me.NastaveniBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.NastaveniTableAdapter = New Ryby17.BrigadniZatezDataSetTableAdapters.NastaveniTableAdapter()
        Me.TableAdapterManager = New Ryby17.BrigadniZatezDataSetTableAdapters.TableAdapterManager()
        Me.NastaveniBindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.NastaveniBindingNavigatorSaveItem = New System.Windows.Forms.ToolStripButton()
        Me.Zena2025TextBox = New System.Windows.Forms.TextBox()
        Me.Dite2025TextBox = New System.Windows.Forms.TextBox()
        Me.Funkcionar2025TextBox = New System.Windows.Forms.TextBox()
        Me.Sponzor2025TextBox = New System.Windows.Forms.TextBox()
        Me.Duchodce2025TextBox = New System.Windows.Forms.TextBox()
        Me.ZTP2025TextBox = New System.Windows.Forms.TextBox()
        Me.Invalida2025TextBox = New System.Windows.Forms.TextBox()
        Me.Zadne2025TextBox = New System.Windows.Forms.TextBox()
        Me.Zena2024TextBox = New System.Windows.Forms.TextBox()
        Me.Dite2024TextBox = New System.Windows.Forms.TextBox()
        Me.Funkcionar2024TextBox = New System.Windows.Forms.TextBox()
        Me.Sponzor2024TextBox = New System.Windows.Forms.TextBox()
        Me.Duchodce2024TextBox = New System.Windows.Forms.TextBox()
        Me.ZTP2024TextBox = New System.Windows.Forms.TextBox()
        Me.Invalida2024TextBox = New System.Windows.Forms.TextBox()
        Me.Zadne2024TextBox = New System.Windows.Forms.TextBox()
        Me.Zena2023TextBox = New System.Windows.Forms.TextBox()
        Me.Dite2023TextBox = New System.Windows.Forms.TextBox()
        Me.Funkcionar2023TextBox = New System.Windows.Forms.TextBox()
        Me.Sponzor2023TextBox = New System.Windows.Forms.TextBox()
        Me.Duchodce2023TextBox = New System.Windows.Forms.TextBox()
        Me.ZTP2023TextBox = New System.Windows.Forms.TextBox()
        Me.Invalida2023TextBox = New System.Windows.Forms.TextBox()
        Me.Zadne2023TextBox = New System.Windows.Forms.TextBox()
        Me.Zena2022TextBox = New System.Windows.Forms.TextBox()
        Me.Funkcionar2022TextBox = New System.Windows.Forms.TextBox()
        Me.Dite2022TextBox = New System.Windows.Forms.TextBox()
        Me.Sponzor2022TextBox = New System.Windows.Forms.TextBox()
        Me.Duchodce2022TextBox = New System.Windows.Forms.TextBox()
        Me.ZTP2022TextBox = New System.Windows.Forms.TextBox()
        Me.Invalida2022TextBox = New System.Windows.Forms.TextBox()
        Me.Zadne2022TextBox = New System.Windows.Forms.TextBox()
        Me.Zena2021TextBox = New System.Windows.Forms.TextBox()
        Me.Dite2021TextBox = New System.Windows.Forms.TextBox()
        Me.Funkcionar2021TextBox = New System.Windows.Forms.TextBox()
        Me.Sponzor2021TextBox = New System.Windows.Forms.TextBox()
        Me.Duchodce2021TextBox = New System.Windows.Forms.TextBox()
        Me.ZTP2021TextBox = New System.Windows.Forms.TextBox()
        Me.Invalida2021TextBox = New System.Windows.Forms.TextBox()
        Me.Zadne2021TextBox = New System.Windows.Forms.TextBox()
        Me.Zena2020TextBox = New System.Windows.Forms.TextBox()
        Me.Dite2020TextBox = New System.Windows.Forms.TextBox()
        Me.Funkcionar2020TextBox = New System.Windows.Forms.TextBox()
        Me.Sponzor2020TextBox = New System.Windows.Forms.TextBox()
        Me.Duchodce2020TextBox = New System.Windows.Forms.TextBox()
        Me.ZTP2020TextBox = New System.Windows.Forms.TextBox()
        Me.Invalida2020TextBox = New System.Windows.Forms.TextBox()
        Me.Zadne2020TextBox = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Zena2019TextBox = New System.Windows.Forms.TextBox()
        Me.Dite2019TextBox = New System.Windows.Forms.TextBox()
        Me.Funkcionar2019TextBox = New System.Windows.Forms.TextBox()
        Me.Sponzor2019TextBox = New System.Windows.Forms.TextBox()
        Me.Duchodce2019TextBox = New System.Windows.Forms.TextBox()
        Me.ZTP2019TextBox = New System.Windows.Forms.TextBox()
        Me.Invalida2019TextBox = New System.Windows.Forms.TextBox()
        Me.Zadne2019TextBox = New System.Windows.Forms.TextBox()
        Me.Dorost2019TextBox = New System.Windows.Forms.TextBox()
        Me.Dorost2020TextBox = New System.Windows.Forms.TextBox()
        Me.Dorost2021TextBox = New System.Windows.Forms.TextBox()
        Me.Dorost2022TextBox = New System.Windows.Forms.TextBox()
        Me.Dorost2023TextBox = New System.Windows.Forms.TextBox()
        Me.Dorost2024TextBox = New System.Windows.Forms.TextBox()
        Me.Dorost2025TextBox = New System.Windows.Forms.TextBox()
        Me.Osvobozen2019Label1 = New System.Windows.Forms.Label()
        Me.Osvobozen2021Label1 = New System.Windows.Forms.Label()
        Me.Osvobozen2020Label1 = New System.Windows.Forms.Label()
        Me.Osvobozen2022Label1 = New System.Windows.Forms.Label()
        Me.Osvobozen2024Label1 = New System.Windows.Forms.Label()
        Me.Osvobozen2023Label1 = New System.Windows.Forms.Label()
        Me.Osvobozen2025Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Parametr1CheckBox = New System.Windows.Forms.CheckBox()
        Me.LabelUlozeno = New System.Windows.Forms.Label()
        Zena2014Label = New System.Windows.Forms.Label()
        Dite2014Label = New System.Windows.Forms.Label()
        Funkcionar2014Label = New System.Windows.Forms.Label()
        Sponzor2014Label = New System.Windows.Forms.Label()
        Duchodce2014Label = New System.Windows.Forms.Label()
        ZTP2014Label = New System.Windows.Forms.Label()
        Invalida2014Label = New System.Windows.Forms.Label()
        Zadne2014Label = New System.Windows.Forms.Label()
        DorostLabel1 = New System.Windows.Forms.Label()
        OsvobozenLabel1 = New System.Windows.Forms.Label()
        CType(Me.BrigadniZatezDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NastaveniBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NastaveniBindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NastaveniBindingNavigator.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Zena2014Label
        '
        Zena2014Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Zena2014Label.Location = New System.Drawing.Point(21, 224)
        Zena2014Label.Name = "Zena2014Label"
        Zena2014Label.Size = New System.Drawing.Size(100, 20)
        Zena2014Label.TabIndex = 16
        Zena2014Label.Text = "Žena"
        '
        'Dite2014Label
        '
        Dite2014Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Dite2014Label.Location = New System.Drawing.Point(21, 199)
        Dite2014Label.Name = "Dite2014Label"
        Dite2014Label.Size = New System.Drawing.Size(100, 20)
        Dite2014Label.TabIndex = 15
        Dite2014Label.Text = "Dítě"
        '
        'Funkcionar2014Label
        '
        Funkcionar2014Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Funkcionar2014Label.Location = New System.Drawing.Point(21, 174)
        Funkcionar2014Label.Name = "Funkcionar2014Label"
        Funkcionar2014Label.Size = New System.Drawing.Size(100, 20)
        Funkcionar2014Label.TabIndex = 14
        Funkcionar2014Label.Text = "Funkcionář"
        '
        'Sponzor2014Label
        '
        Sponzor2014Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Sponzor2014Label.Location = New System.Drawing.Point(21, 149)
        Sponzor2014Label.Name = "Sponzor2014Label"
        Sponzor2014Label.Size = New System.Drawing.Size(100, 20)
        Sponzor2014Label.TabIndex = 13
        Sponzor2014Label.Text = "Sponzor"
        '
        'Duchodce2014Label
        '
        Duchodce2014Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Duchodce2014Label.Location = New System.Drawing.Point(21, 124)
        Duchodce2014Label.Name = "Duchodce2014Label"
        Duchodce2014Label.Size = New System.Drawing.Size(100, 20)
        Duchodce2014Label.TabIndex = 12
        Duchodce2014Label.Text = "Důchodce"
        '
        'ZTP2014Label
        '
        ZTP2014Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        ZTP2014Label.Location = New System.Drawing.Point(21, 99)
        ZTP2014Label.Name = "ZTP2014Label"
        ZTP2014Label.Size = New System.Drawing.Size(100, 20)
        ZTP2014Label.TabIndex = 11
        ZTP2014Label.Text = "ZTP"
        '
        'Invalida2014Label
        '
        Invalida2014Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Invalida2014Label.Location = New System.Drawing.Point(21, 74)
        Invalida2014Label.Name = "Invalida2014Label"
        Invalida2014Label.Size = New System.Drawing.Size(100, 20)
        Invalida2014Label.TabIndex = 10
        Invalida2014Label.Text = "Invalida"
        '
        'Zadne2014Label
        '
        Zadne2014Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Zadne2014Label.Location = New System.Drawing.Point(21, 49)
        Zadne2014Label.Name = "Zadne2014Label"
        Zadne2014Label.Size = New System.Drawing.Size(100, 20)
        Zadne2014Label.TabIndex = 9
        Zadne2014Label.Text = "Žádné"
        '
        'DorostLabel1
        '
        DorostLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        DorostLabel1.Location = New System.Drawing.Point(21, 249)
        DorostLabel1.Name = "Label9"
        DorostLabel1.Size = New System.Drawing.Size(100, 20)
        DorostLabel1.TabIndex = 17
        DorostLabel1.Text = "Dorost"
        '
        'OsvobozenLabel1
        '
        OsvobozenLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        OsvobozenLabel1.Location = New System.Drawing.Point(21, 274)
        OsvobozenLabel1.Name = "Label10"
        OsvobozenLabel1.Size = New System.Drawing.Size(100, 20)
        OsvobozenLabel1.TabIndex = 18
        OsvobozenLabel1.Text = "Osvobozen"
        '
        'BrigadniZatezDataSet
        '
        Me.BrigadniZatezDataSet.DataSetName = "BrigadniZatezDataSet"
        Me.BrigadniZatezDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'NastaveniBindingSource
        '
        Me.NastaveniBindingSource.DataMember = "Nastaveni"
        Me.NastaveniBindingSource.DataSource = Me.BrigadniZatezDataSet
        '
        'NastaveniTableAdapter
        '
        Me.NastaveniTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.Connection = Nothing
        Me.TableAdapterManager.NastaveniTableAdapter = Nothing
        Me.TableAdapterManager.UpdateOrder = Ryby17.BrigadniZatezDataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'NastaveniBindingNavigator
        '
        Me.NastaveniBindingNavigator.AddNewItem = Nothing
        Me.NastaveniBindingNavigator.BindingSource = Me.NastaveniBindingSource
        Me.NastaveniBindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.NastaveniBindingNavigator.DeleteItem = Nothing
        Me.NastaveniBindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.NastaveniBindingNavigatorSaveItem})
        Me.NastaveniBindingNavigator.Location = New System.Drawing.Point(0, 0)
        Me.NastaveniBindingNavigator.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.NastaveniBindingNavigator.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.NastaveniBindingNavigator.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.NastaveniBindingNavigator.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.NastaveniBindingNavigator.Name = "NastaveniBindingNavigator"
        Me.NastaveniBindingNavigator.PositionItem = Me.BindingNavigatorPositionItem
        Me.NastaveniBindingNavigator.Size = New System.Drawing.Size(548, 25)
        Me.NastaveniBindingNavigator.TabIndex = 0
        Me.NastaveniBindingNavigator.Text = "BindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(29, 22)
        Me.BindingNavigatorCountItem.Text = "z {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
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
        Me.BindingNavigatorPositionItem.ToolTipText = "Current position"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'NastaveniBindingNavigatorSaveItem
        '
        Me.NastaveniBindingNavigatorSaveItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NastaveniBindingNavigatorSaveItem.Image = CType(resources.GetObject("NastaveniBindingNavigatorSaveItem.Image"), System.Drawing.Image)
        Me.NastaveniBindingNavigatorSaveItem.Name = "NastaveniBindingNavigatorSaveItem"
        Me.NastaveniBindingNavigatorSaveItem.Size = New System.Drawing.Size(23, 22)
        Me.NastaveniBindingNavigatorSaveItem.Text = "Save Data"
        '
        'Zena2025TextBox
        '
        Me.Zena2025TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Zena2025", True))
        Me.Zena2025TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Zena2025TextBox.Location = New System.Drawing.Point(489, 221)
        Me.Zena2025TextBox.MaxLength = 2
        Me.Zena2025TextBox.Name = "Zena2025TextBox"
        Me.Zena2025TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Zena2025TextBox.TabIndex = 86
        Me.Zena2025TextBox.Tag = "87"
        '
        'Dite2025TextBox
        '
        Me.Dite2025TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Dite2025", True))
        Me.Dite2025TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Dite2025TextBox.Location = New System.Drawing.Point(489, 196)
        Me.Dite2025TextBox.MaxLength = 2
        Me.Dite2025TextBox.Name = "Dite2025TextBox"
        Me.Dite2025TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Dite2025TextBox.TabIndex = 85
        Me.Dite2025TextBox.Tag = "77"
        '
        'Funkcionar2025TextBox
        '
        Me.Funkcionar2025TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Funkcionar2025", True))
        Me.Funkcionar2025TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Funkcionar2025TextBox.Location = New System.Drawing.Point(489, 171)
        Me.Funkcionar2025TextBox.MaxLength = 2
        Me.Funkcionar2025TextBox.Name = "Funkcionar2025TextBox"
        Me.Funkcionar2025TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Funkcionar2025TextBox.TabIndex = 84
        Me.Funkcionar2025TextBox.Tag = "67"
        '
        'Sponzor2025TextBox
        '
        Me.Sponzor2025TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Sponzor2025", True))
        Me.Sponzor2025TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Sponzor2025TextBox.Location = New System.Drawing.Point(489, 146)
        Me.Sponzor2025TextBox.MaxLength = 2
        Me.Sponzor2025TextBox.Name = "Sponzor2025TextBox"
        Me.Sponzor2025TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Sponzor2025TextBox.TabIndex = 83
        Me.Sponzor2025TextBox.Tag = "57"
        '
        'Duchodce2025TextBox
        '
        Me.Duchodce2025TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Duchodce2025", True))
        Me.Duchodce2025TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Duchodce2025TextBox.Location = New System.Drawing.Point(489, 121)
        Me.Duchodce2025TextBox.MaxLength = 2
        Me.Duchodce2025TextBox.Name = "Duchodce2025TextBox"
        Me.Duchodce2025TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Duchodce2025TextBox.TabIndex = 82
        Me.Duchodce2025TextBox.Tag = "47"
        '
        'ZTP2025TextBox
        '
        Me.ZTP2025TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "ZTP2025", True))
        Me.ZTP2025TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ZTP2025TextBox.Location = New System.Drawing.Point(489, 96)
        Me.ZTP2025TextBox.MaxLength = 2
        Me.ZTP2025TextBox.Name = "ZTP2025TextBox"
        Me.ZTP2025TextBox.Size = New System.Drawing.Size(35, 26)
        Me.ZTP2025TextBox.TabIndex = 81
        Me.ZTP2025TextBox.Tag = "37"
        '
        'Invalida2025TextBox
        '
        Me.Invalida2025TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Invalida2025", True))
        Me.Invalida2025TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Invalida2025TextBox.Location = New System.Drawing.Point(489, 71)
        Me.Invalida2025TextBox.MaxLength = 2
        Me.Invalida2025TextBox.Name = "Invalida2025TextBox"
        Me.Invalida2025TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Invalida2025TextBox.TabIndex = 80
        Me.Invalida2025TextBox.Tag = "27"
        '
        'Zadne2025TextBox
        '
        Me.Zadne2025TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Zadne2025", True))
        Me.Zadne2025TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Zadne2025TextBox.Location = New System.Drawing.Point(489, 46)
        Me.Zadne2025TextBox.MaxLength = 2
        Me.Zadne2025TextBox.Name = "Zadne2025TextBox"
        Me.Zadne2025TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Zadne2025TextBox.TabIndex = 79
        Me.Zadne2025TextBox.Tag = "17"
        '
        'Zena2024TextBox
        '
        Me.Zena2024TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Zena2024", True))
        Me.Zena2024TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Zena2024TextBox.Location = New System.Drawing.Point(429, 221)
        Me.Zena2024TextBox.MaxLength = 2
        Me.Zena2024TextBox.Name = "Zena2024TextBox"
        Me.Zena2024TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Zena2024TextBox.TabIndex = 76
        Me.Zena2024TextBox.Tag = "86"
        '
        'Dite2024TextBox
        '
        Me.Dite2024TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Dite2024", True))
        Me.Dite2024TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Dite2024TextBox.Location = New System.Drawing.Point(429, 196)
        Me.Dite2024TextBox.MaxLength = 2
        Me.Dite2024TextBox.Name = "Dite2024TextBox"
        Me.Dite2024TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Dite2024TextBox.TabIndex = 75
        Me.Dite2024TextBox.Tag = "76"
        '
        'Funkcionar2024TextBox
        '
        Me.Funkcionar2024TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Funkcionar2024", True))
        Me.Funkcionar2024TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Funkcionar2024TextBox.Location = New System.Drawing.Point(429, 171)
        Me.Funkcionar2024TextBox.MaxLength = 2
        Me.Funkcionar2024TextBox.Name = "Funkcionar2024TextBox"
        Me.Funkcionar2024TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Funkcionar2024TextBox.TabIndex = 74
        Me.Funkcionar2024TextBox.Tag = "66"
        '
        'Sponzor2024TextBox
        '
        Me.Sponzor2024TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Sponzor2024", True))
        Me.Sponzor2024TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Sponzor2024TextBox.Location = New System.Drawing.Point(429, 146)
        Me.Sponzor2024TextBox.MaxLength = 2
        Me.Sponzor2024TextBox.Name = "Sponzor2024TextBox"
        Me.Sponzor2024TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Sponzor2024TextBox.TabIndex = 73
        Me.Sponzor2024TextBox.Tag = "56"
        '
        'Duchodce2024TextBox
        '
        Me.Duchodce2024TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Duchodce2024", True))
        Me.Duchodce2024TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Duchodce2024TextBox.Location = New System.Drawing.Point(429, 121)
        Me.Duchodce2024TextBox.MaxLength = 2
        Me.Duchodce2024TextBox.Name = "Duchodce2024TextBox"
        Me.Duchodce2024TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Duchodce2024TextBox.TabIndex = 72
        Me.Duchodce2024TextBox.Tag = "46"
        '
        'ZTP2024TextBox
        '
        Me.ZTP2024TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "ZTP2024", True))
        Me.ZTP2024TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ZTP2024TextBox.Location = New System.Drawing.Point(429, 96)
        Me.ZTP2024TextBox.MaxLength = 2
        Me.ZTP2024TextBox.Name = "ZTP2024TextBox"
        Me.ZTP2024TextBox.Size = New System.Drawing.Size(35, 26)
        Me.ZTP2024TextBox.TabIndex = 71
        Me.ZTP2024TextBox.Tag = "36"
        '
        'Invalida2024TextBox
        '
        Me.Invalida2024TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Invalida2024", True))
        Me.Invalida2024TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Invalida2024TextBox.Location = New System.Drawing.Point(429, 71)
        Me.Invalida2024TextBox.MaxLength = 2
        Me.Invalida2024TextBox.Name = "Invalida2024TextBox"
        Me.Invalida2024TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Invalida2024TextBox.TabIndex = 70
        Me.Invalida2024TextBox.Tag = "26"
        '
        'Zadne2024TextBox
        '
        Me.Zadne2024TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Zadne2024", True))
        Me.Zadne2024TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Zadne2024TextBox.Location = New System.Drawing.Point(429, 46)
        Me.Zadne2024TextBox.MaxLength = 2
        Me.Zadne2024TextBox.Name = "Zadne2024TextBox"
        Me.Zadne2024TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Zadne2024TextBox.TabIndex = 69
        Me.Zadne2024TextBox.Tag = "16"
        '
        'Zena2023TextBox
        '
        Me.Zena2023TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Zena2023", True))
        Me.Zena2023TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Zena2023TextBox.Location = New System.Drawing.Point(369, 221)
        Me.Zena2023TextBox.MaxLength = 2
        Me.Zena2023TextBox.Name = "Zena2023TextBox"
        Me.Zena2023TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Zena2023TextBox.TabIndex = 66
        Me.Zena2023TextBox.Tag = "85"
        '
        'Dite2023TextBox
        '
        Me.Dite2023TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Dite2023", True))
        Me.Dite2023TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Dite2023TextBox.Location = New System.Drawing.Point(369, 196)
        Me.Dite2023TextBox.MaxLength = 2
        Me.Dite2023TextBox.Name = "Dite2023TextBox"
        Me.Dite2023TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Dite2023TextBox.TabIndex = 65
        Me.Dite2023TextBox.Tag = "75"
        '
        'Funkcionar2023TextBox
        '
        Me.Funkcionar2023TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Funkcionar2023", True))
        Me.Funkcionar2023TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Funkcionar2023TextBox.Location = New System.Drawing.Point(369, 171)
        Me.Funkcionar2023TextBox.MaxLength = 2
        Me.Funkcionar2023TextBox.Name = "Funkcionar2023TextBox"
        Me.Funkcionar2023TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Funkcionar2023TextBox.TabIndex = 64
        Me.Funkcionar2023TextBox.Tag = "65"
        '
        'Sponzor2023TextBox
        '
        Me.Sponzor2023TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Sponzor2023", True))
        Me.Sponzor2023TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Sponzor2023TextBox.Location = New System.Drawing.Point(369, 146)
        Me.Sponzor2023TextBox.MaxLength = 2
        Me.Sponzor2023TextBox.Name = "Sponzor2023TextBox"
        Me.Sponzor2023TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Sponzor2023TextBox.TabIndex = 63
        Me.Sponzor2023TextBox.Tag = "55"
        '
        'Duchodce2023TextBox
        '
        Me.Duchodce2023TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Duchodce2023", True))
        Me.Duchodce2023TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Duchodce2023TextBox.Location = New System.Drawing.Point(369, 121)
        Me.Duchodce2023TextBox.MaxLength = 2
        Me.Duchodce2023TextBox.Name = "Duchodce2023TextBox"
        Me.Duchodce2023TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Duchodce2023TextBox.TabIndex = 62
        Me.Duchodce2023TextBox.Tag = "45"
        '
        'ZTP2023TextBox
        '
        Me.ZTP2023TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "ZTP2023", True))
        Me.ZTP2023TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ZTP2023TextBox.Location = New System.Drawing.Point(369, 96)
        Me.ZTP2023TextBox.MaxLength = 2
        Me.ZTP2023TextBox.Name = "ZTP2023TextBox"
        Me.ZTP2023TextBox.Size = New System.Drawing.Size(35, 26)
        Me.ZTP2023TextBox.TabIndex = 61
        Me.ZTP2023TextBox.Tag = "35"
        '
        'Invalida2023TextBox
        '
        Me.Invalida2023TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Invalida2023", True))
        Me.Invalida2023TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Invalida2023TextBox.Location = New System.Drawing.Point(369, 71)
        Me.Invalida2023TextBox.MaxLength = 2
        Me.Invalida2023TextBox.Name = "Invalida2023TextBox"
        Me.Invalida2023TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Invalida2023TextBox.TabIndex = 60
        Me.Invalida2023TextBox.Tag = "25"
        '
        'Zadne2023TextBox
        '
        Me.Zadne2023TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Zadne2023", True))
        Me.Zadne2023TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Zadne2023TextBox.Location = New System.Drawing.Point(369, 46)
        Me.Zadne2023TextBox.MaxLength = 2
        Me.Zadne2023TextBox.Name = "Zadne2023TextBox"
        Me.Zadne2023TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Zadne2023TextBox.TabIndex = 59
        Me.Zadne2023TextBox.Tag = "15"
        '
        'Zena2022TextBox
        '
        Me.Zena2022TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Zena2022", True))
        Me.Zena2022TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Zena2022TextBox.Location = New System.Drawing.Point(309, 221)
        Me.Zena2022TextBox.MaxLength = 2
        Me.Zena2022TextBox.Name = "Zena2022TextBox"
        Me.Zena2022TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Zena2022TextBox.TabIndex = 56
        Me.Zena2022TextBox.Tag = "84"
        '
        'Funkcionar2022TextBox
        '
        Me.Funkcionar2022TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Funkcionar2022", True))
        Me.Funkcionar2022TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Funkcionar2022TextBox.Location = New System.Drawing.Point(309, 171)
        Me.Funkcionar2022TextBox.MaxLength = 2
        Me.Funkcionar2022TextBox.Name = "Funkcionar2022TextBox"
        Me.Funkcionar2022TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Funkcionar2022TextBox.TabIndex = 54
        Me.Funkcionar2022TextBox.Tag = "64"
        '
        'Dite2022TextBox
        '
        Me.Dite2022TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Dite2022", True))
        Me.Dite2022TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Dite2022TextBox.Location = New System.Drawing.Point(309, 196)
        Me.Dite2022TextBox.MaxLength = 2
        Me.Dite2022TextBox.Name = "Dite2022TextBox"
        Me.Dite2022TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Dite2022TextBox.TabIndex = 55
        Me.Dite2022TextBox.Tag = "74"
        '
        'Sponzor2022TextBox
        '
        Me.Sponzor2022TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Sponzor2022", True))
        Me.Sponzor2022TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Sponzor2022TextBox.Location = New System.Drawing.Point(309, 146)
        Me.Sponzor2022TextBox.MaxLength = 2
        Me.Sponzor2022TextBox.Name = "Sponzor2022TextBox"
        Me.Sponzor2022TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Sponzor2022TextBox.TabIndex = 53
        Me.Sponzor2022TextBox.Tag = "54"
        '
        'Duchodce2022TextBox
        '
        Me.Duchodce2022TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Duchodce2022", True))
        Me.Duchodce2022TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Duchodce2022TextBox.Location = New System.Drawing.Point(309, 121)
        Me.Duchodce2022TextBox.MaxLength = 2
        Me.Duchodce2022TextBox.Name = "Duchodce2022TextBox"
        Me.Duchodce2022TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Duchodce2022TextBox.TabIndex = 52
        Me.Duchodce2022TextBox.Tag = "44"
        '
        'ZTP2022TextBox
        '
        Me.ZTP2022TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "ZTP2022", True))
        Me.ZTP2022TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ZTP2022TextBox.Location = New System.Drawing.Point(309, 96)
        Me.ZTP2022TextBox.MaxLength = 2
        Me.ZTP2022TextBox.Name = "ZTP2022TextBox"
        Me.ZTP2022TextBox.Size = New System.Drawing.Size(35, 26)
        Me.ZTP2022TextBox.TabIndex = 51
        Me.ZTP2022TextBox.Tag = "34"
        '
        'Invalida2022TextBox
        '
        Me.Invalida2022TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Invalida2022", True))
        Me.Invalida2022TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Invalida2022TextBox.Location = New System.Drawing.Point(309, 71)
        Me.Invalida2022TextBox.MaxLength = 2
        Me.Invalida2022TextBox.Name = "Invalida2022TextBox"
        Me.Invalida2022TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Invalida2022TextBox.TabIndex = 50
        Me.Invalida2022TextBox.Tag = "24"
        '
        'Zadne2022TextBox
        '
        Me.Zadne2022TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Zadne2022", True))
        Me.Zadne2022TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Zadne2022TextBox.Location = New System.Drawing.Point(309, 46)
        Me.Zadne2022TextBox.MaxLength = 2
        Me.Zadne2022TextBox.Name = "Zadne2022TextBox"
        Me.Zadne2022TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Zadne2022TextBox.TabIndex = 49
        Me.Zadne2022TextBox.Tag = "14"
        '
        'Zena2021TextBox
        '
        Me.Zena2021TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Zena2021", True))
        Me.Zena2021TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Zena2021TextBox.Location = New System.Drawing.Point(249, 221)
        Me.Zena2021TextBox.MaxLength = 2
        Me.Zena2021TextBox.Name = "Zena2021TextBox"
        Me.Zena2021TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Zena2021TextBox.TabIndex = 46
        Me.Zena2021TextBox.Tag = "83"
        '
        'Dite2021TextBox
        '
        Me.Dite2021TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Dite2021", True))
        Me.Dite2021TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Dite2021TextBox.Location = New System.Drawing.Point(249, 196)
        Me.Dite2021TextBox.MaxLength = 2
        Me.Dite2021TextBox.Name = "Dite2021TextBox"
        Me.Dite2021TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Dite2021TextBox.TabIndex = 45
        Me.Dite2021TextBox.Tag = "73"
        '
        'Funkcionar2021TextBox
        '
        Me.Funkcionar2021TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Funkcionar2021", True))
        Me.Funkcionar2021TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Funkcionar2021TextBox.Location = New System.Drawing.Point(249, 171)
        Me.Funkcionar2021TextBox.MaxLength = 2
        Me.Funkcionar2021TextBox.Name = "Funkcionar2021TextBox"
        Me.Funkcionar2021TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Funkcionar2021TextBox.TabIndex = 44
        Me.Funkcionar2021TextBox.Tag = "63"
        '
        'Sponzor2021TextBox
        '
        Me.Sponzor2021TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Sponzor2021", True))
        Me.Sponzor2021TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Sponzor2021TextBox.Location = New System.Drawing.Point(249, 146)
        Me.Sponzor2021TextBox.MaxLength = 2
        Me.Sponzor2021TextBox.Name = "Sponzor2021TextBox"
        Me.Sponzor2021TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Sponzor2021TextBox.TabIndex = 43
        Me.Sponzor2021TextBox.Tag = "53"
        '
        'Duchodce2021TextBox
        '
        Me.Duchodce2021TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Duchodce2021", True))
        Me.Duchodce2021TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Duchodce2021TextBox.Location = New System.Drawing.Point(249, 121)
        Me.Duchodce2021TextBox.MaxLength = 2
        Me.Duchodce2021TextBox.Name = "Duchodce2021TextBox"
        Me.Duchodce2021TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Duchodce2021TextBox.TabIndex = 42
        Me.Duchodce2021TextBox.Tag = "43"
        '
        'ZTP2021TextBox
        '
        Me.ZTP2021TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "ZTP2021", True))
        Me.ZTP2021TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ZTP2021TextBox.Location = New System.Drawing.Point(249, 96)
        Me.ZTP2021TextBox.MaxLength = 2
        Me.ZTP2021TextBox.Name = "ZTP2021TextBox"
        Me.ZTP2021TextBox.Size = New System.Drawing.Size(35, 26)
        Me.ZTP2021TextBox.TabIndex = 41
        Me.ZTP2021TextBox.Tag = "33"
        '
        'Invalida2021TextBox
        '
        Me.Invalida2021TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Invalida2021", True))
        Me.Invalida2021TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Invalida2021TextBox.Location = New System.Drawing.Point(249, 71)
        Me.Invalida2021TextBox.MaxLength = 2
        Me.Invalida2021TextBox.Name = "Invalida2021TextBox"
        Me.Invalida2021TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Invalida2021TextBox.TabIndex = 40
        Me.Invalida2021TextBox.Tag = "23"
        '
        'Zadne2021TextBox
        '
        Me.Zadne2021TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Zadne2021", True))
        Me.Zadne2021TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Zadne2021TextBox.Location = New System.Drawing.Point(249, 46)
        Me.Zadne2021TextBox.MaxLength = 2
        Me.Zadne2021TextBox.Name = "Zadne2021TextBox"
        Me.Zadne2021TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Zadne2021TextBox.TabIndex = 39
        Me.Zadne2021TextBox.Tag = "13"
        '
        'Zena2020TextBox
        '
        Me.Zena2020TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Zena2020", True))
        Me.Zena2020TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Zena2020TextBox.Location = New System.Drawing.Point(189, 221)
        Me.Zena2020TextBox.MaxLength = 2
        Me.Zena2020TextBox.Name = "Zena2020TextBox"
        Me.Zena2020TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Zena2020TextBox.TabIndex = 36
        Me.Zena2020TextBox.Tag = "82"
        '
        'Dite2020TextBox
        '
        Me.Dite2020TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Dite2020", True))
        Me.Dite2020TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Dite2020TextBox.Location = New System.Drawing.Point(189, 196)
        Me.Dite2020TextBox.MaxLength = 2
        Me.Dite2020TextBox.Name = "Dite2020TextBox"
        Me.Dite2020TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Dite2020TextBox.TabIndex = 35
        Me.Dite2020TextBox.Tag = "72"
        '
        'Funkcionar2020TextBox
        '
        Me.Funkcionar2020TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Funkcionar2020", True))
        Me.Funkcionar2020TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Funkcionar2020TextBox.Location = New System.Drawing.Point(189, 171)
        Me.Funkcionar2020TextBox.MaxLength = 2
        Me.Funkcionar2020TextBox.Name = "Funkcionar2020TextBox"
        Me.Funkcionar2020TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Funkcionar2020TextBox.TabIndex = 34
        Me.Funkcionar2020TextBox.Tag = "62"
        '
        'Sponzor2020TextBox
        '
        Me.Sponzor2020TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Sponzor2020", True))
        Me.Sponzor2020TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Sponzor2020TextBox.Location = New System.Drawing.Point(189, 146)
        Me.Sponzor2020TextBox.MaxLength = 2
        Me.Sponzor2020TextBox.Name = "Sponzor2020TextBox"
        Me.Sponzor2020TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Sponzor2020TextBox.TabIndex = 33
        Me.Sponzor2020TextBox.Tag = "52"
        '
        'Duchodce2020TextBox
        '
        Me.Duchodce2020TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Duchodce2020", True))
        Me.Duchodce2020TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Duchodce2020TextBox.Location = New System.Drawing.Point(189, 121)
        Me.Duchodce2020TextBox.MaxLength = 2
        Me.Duchodce2020TextBox.Name = "Duchodce2020TextBox"
        Me.Duchodce2020TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Duchodce2020TextBox.TabIndex = 32
        Me.Duchodce2020TextBox.Tag = "42"
        '
        'ZTP2020TextBox
        '
        Me.ZTP2020TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "ZTP2020", True))
        Me.ZTP2020TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ZTP2020TextBox.Location = New System.Drawing.Point(189, 96)
        Me.ZTP2020TextBox.MaxLength = 2
        Me.ZTP2020TextBox.Name = "ZTP2020TextBox"
        Me.ZTP2020TextBox.Size = New System.Drawing.Size(35, 26)
        Me.ZTP2020TextBox.TabIndex = 31
        Me.ZTP2020TextBox.Tag = "32"
        '
        'Invalida2020TextBox
        '
        Me.Invalida2020TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Invalida2020", True))
        Me.Invalida2020TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Invalida2020TextBox.Location = New System.Drawing.Point(189, 71)
        Me.Invalida2020TextBox.MaxLength = 2
        Me.Invalida2020TextBox.Name = "Invalida2020TextBox"
        Me.Invalida2020TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Invalida2020TextBox.TabIndex = 30
        Me.Invalida2020TextBox.Tag = "22"
        '
        'Zadne2020TextBox
        '
        Me.Zadne2020TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Zadne2020", True))
        Me.Zadne2020TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Zadne2020TextBox.Location = New System.Drawing.Point(189, 46)
        Me.Zadne2020TextBox.MaxLength = 2
        Me.Zadne2020TextBox.Name = "Zadne2020TextBox"
        Me.Zadne2020TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Zadne2020TextBox.TabIndex = 29
        Me.Zadne2020TextBox.Tag = "12"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.Location = New System.Drawing.Point(485, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 20)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "2025"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label7.Location = New System.Drawing.Point(425, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 20)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "2024"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label6.Location = New System.Drawing.Point(365, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 20)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "2023"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label5.Location = New System.Drawing.Point(305, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 20)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "2022"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label4.Location = New System.Drawing.Point(245, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 20)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "2021"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(185, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 20)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "2020"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(125, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "2019"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(21, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Omezení"
        '
        'Zena2019TextBox
        '
        Me.Zena2019TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Zena2019", True))
        Me.Zena2019TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Zena2019TextBox.Location = New System.Drawing.Point(129, 221)
        Me.Zena2019TextBox.MaxLength = 2
        Me.Zena2019TextBox.Name = "Zena2019TextBox"
        Me.Zena2019TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Zena2019TextBox.TabIndex = 26
        Me.Zena2019TextBox.Tag = "81"
        '
        'Dite2019TextBox
        '
        Me.Dite2019TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Dite2019", True))
        Me.Dite2019TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Dite2019TextBox.Location = New System.Drawing.Point(129, 196)
        Me.Dite2019TextBox.MaxLength = 2
        Me.Dite2019TextBox.Name = "Dite2019TextBox"
        Me.Dite2019TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Dite2019TextBox.TabIndex = 25
        Me.Dite2019TextBox.Tag = "71"
        '
        'Funkcionar2019TextBox
        '
        Me.Funkcionar2019TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Funkcionar2019", True))
        Me.Funkcionar2019TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Funkcionar2019TextBox.Location = New System.Drawing.Point(129, 171)
        Me.Funkcionar2019TextBox.MaxLength = 2
        Me.Funkcionar2019TextBox.Name = "Funkcionar2019TextBox"
        Me.Funkcionar2019TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Funkcionar2019TextBox.TabIndex = 24
        Me.Funkcionar2019TextBox.Tag = "61"
        '
        'Sponzor2019TextBox
        '
        Me.Sponzor2019TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Sponzor2019", True))
        Me.Sponzor2019TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Sponzor2019TextBox.Location = New System.Drawing.Point(129, 146)
        Me.Sponzor2019TextBox.MaxLength = 2
        Me.Sponzor2019TextBox.Name = "Sponzor2019TextBox"
        Me.Sponzor2019TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Sponzor2019TextBox.TabIndex = 23
        Me.Sponzor2019TextBox.Tag = "51"
        '
        'Duchodce2019TextBox
        '
        Me.Duchodce2019TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Duchodce2019", True))
        Me.Duchodce2019TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Duchodce2019TextBox.Location = New System.Drawing.Point(129, 121)
        Me.Duchodce2019TextBox.MaxLength = 2
        Me.Duchodce2019TextBox.Name = "Duchodce2019TextBox"
        Me.Duchodce2019TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Duchodce2019TextBox.TabIndex = 22
        Me.Duchodce2019TextBox.Tag = "41"
        '
        'ZTP2019TextBox
        '
        Me.ZTP2019TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "ZTP2019", True))
        Me.ZTP2019TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ZTP2019TextBox.Location = New System.Drawing.Point(129, 96)
        Me.ZTP2019TextBox.MaxLength = 2
        Me.ZTP2019TextBox.Name = "ZTP2019TextBox"
        Me.ZTP2019TextBox.Size = New System.Drawing.Size(35, 26)
        Me.ZTP2019TextBox.TabIndex = 21
        Me.ZTP2019TextBox.Tag = "31"
        '
        'Invalida2019TextBox
        '
        Me.Invalida2019TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Invalida2019", True))
        Me.Invalida2019TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Invalida2019TextBox.Location = New System.Drawing.Point(129, 71)
        Me.Invalida2019TextBox.MaxLength = 2
        Me.Invalida2019TextBox.Name = "Invalida2019TextBox"
        Me.Invalida2019TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Invalida2019TextBox.TabIndex = 20
        Me.Invalida2019TextBox.Tag = "21"
        '
        'Zadne2019TextBox
        '
        Me.Zadne2019TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Zadne2019", True))
        Me.Zadne2019TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Zadne2019TextBox.Location = New System.Drawing.Point(129, 46)
        Me.Zadne2019TextBox.MaxLength = 2
        Me.Zadne2019TextBox.Name = "Zadne2019TextBox"
        Me.Zadne2019TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Zadne2019TextBox.TabIndex = 19
        Me.Zadne2019TextBox.Tag = "11"
        '
        'Dorost2019TextBox
        '
        Me.Dorost2019TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Dorost2019", True))
        Me.Dorost2019TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Dorost2019TextBox.Location = New System.Drawing.Point(129, 246)
        Me.Dorost2019TextBox.Name = "Dorost2019TextBox"
        Me.Dorost2019TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Dorost2019TextBox.TabIndex = 27
        Me.Dorost2019TextBox.Tag = "91"
        '
        'Dorost2020TextBox
        '
        Me.Dorost2020TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Dorost2020", True))
        Me.Dorost2020TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Dorost2020TextBox.Location = New System.Drawing.Point(189, 246)
        Me.Dorost2020TextBox.Name = "Dorost2020TextBox"
        Me.Dorost2020TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Dorost2020TextBox.TabIndex = 37
        Me.Dorost2020TextBox.Tag = "92"
        '
        'Dorost2021TextBox
        '
        Me.Dorost2021TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Dorost2021", True))
        Me.Dorost2021TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Dorost2021TextBox.Location = New System.Drawing.Point(249, 246)
        Me.Dorost2021TextBox.Name = "Dorost2021TextBox"
        Me.Dorost2021TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Dorost2021TextBox.TabIndex = 47
        Me.Dorost2021TextBox.Tag = "93"
        '
        'Dorost2022TextBox
        '
        Me.Dorost2022TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Dorost2022", True))
        Me.Dorost2022TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Dorost2022TextBox.Location = New System.Drawing.Point(309, 246)
        Me.Dorost2022TextBox.Name = "Dorost2022TextBox"
        Me.Dorost2022TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Dorost2022TextBox.TabIndex = 57
        Me.Dorost2022TextBox.Tag = "94"
        '
        'Dorost2023TextBox
        '
        Me.Dorost2023TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Dorost2023", True))
        Me.Dorost2023TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Dorost2023TextBox.Location = New System.Drawing.Point(369, 246)
        Me.Dorost2023TextBox.Name = "Dorost2023TextBox"
        Me.Dorost2023TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Dorost2023TextBox.TabIndex = 67
        Me.Dorost2023TextBox.Tag = "95"
        '
        'Dorost2024TextBox
        '
        Me.Dorost2024TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Dorost2024", True))
        Me.Dorost2024TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Dorost2024TextBox.Location = New System.Drawing.Point(429, 246)
        Me.Dorost2024TextBox.Name = "Dorost2024TextBox"
        Me.Dorost2024TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Dorost2024TextBox.TabIndex = 77
        Me.Dorost2024TextBox.Tag = "96"
        '
        'Dorost2025TextBox
        '
        Me.Dorost2025TextBox.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Dorost2025", True))
        Me.Dorost2025TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Dorost2025TextBox.Location = New System.Drawing.Point(489, 246)
        Me.Dorost2025TextBox.Name = "Dorost2025TextBox"
        Me.Dorost2025TextBox.Size = New System.Drawing.Size(35, 26)
        Me.Dorost2025TextBox.TabIndex = 87
        Me.Dorost2025TextBox.Tag = "97"
        '
        'Osvobozen2019Label1
        '
        Me.Osvobozen2019Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Osvobozen2019Label1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Osvobozen2019", True))
        Me.Osvobozen2019Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Osvobozen2019Label1.Location = New System.Drawing.Point(131, 273)
        Me.Osvobozen2019Label1.Name = "Osvobozen2019Label1"
        Me.Osvobozen2019Label1.Size = New System.Drawing.Size(31, 23)
        Me.Osvobozen2019Label1.TabIndex = 28
        Me.Osvobozen2019Label1.Text = "0"
        Me.Osvobozen2019Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Osvobozen2021Label1
        '
        Me.Osvobozen2021Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Osvobozen2021Label1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Osvobozen2021", True))
        Me.Osvobozen2021Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Osvobozen2021Label1.Location = New System.Drawing.Point(251, 273)
        Me.Osvobozen2021Label1.Name = "Osvobozen2021Label1"
        Me.Osvobozen2021Label1.Size = New System.Drawing.Size(31, 23)
        Me.Osvobozen2021Label1.TabIndex = 48
        Me.Osvobozen2021Label1.Text = "0"
        Me.Osvobozen2021Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Osvobozen2020Label1
        '
        Me.Osvobozen2020Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Osvobozen2020Label1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Osvobozen2020", True))
        Me.Osvobozen2020Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Osvobozen2020Label1.Location = New System.Drawing.Point(191, 273)
        Me.Osvobozen2020Label1.Name = "Osvobozen2020Label1"
        Me.Osvobozen2020Label1.Size = New System.Drawing.Size(31, 23)
        Me.Osvobozen2020Label1.TabIndex = 38
        Me.Osvobozen2020Label1.Text = "0"
        Me.Osvobozen2020Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Osvobozen2022Label1
        '
        Me.Osvobozen2022Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Osvobozen2022Label1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Osvobozen2022", True))
        Me.Osvobozen2022Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Osvobozen2022Label1.Location = New System.Drawing.Point(311, 273)
        Me.Osvobozen2022Label1.Name = "Osvobozen2022Label1"
        Me.Osvobozen2022Label1.Size = New System.Drawing.Size(31, 23)
        Me.Osvobozen2022Label1.TabIndex = 58
        Me.Osvobozen2022Label1.Text = "0"
        Me.Osvobozen2022Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Osvobozen2024Label1
        '
        Me.Osvobozen2024Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Osvobozen2024Label1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Osvobozen2024", True))
        Me.Osvobozen2024Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Osvobozen2024Label1.Location = New System.Drawing.Point(431, 273)
        Me.Osvobozen2024Label1.Name = "Osvobozen2024Label1"
        Me.Osvobozen2024Label1.Size = New System.Drawing.Size(31, 23)
        Me.Osvobozen2024Label1.TabIndex = 78
        Me.Osvobozen2024Label1.Text = "0"
        Me.Osvobozen2024Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Osvobozen2023Label1
        '
        Me.Osvobozen2023Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Osvobozen2023Label1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Osvobozen2023", True))
        Me.Osvobozen2023Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Osvobozen2023Label1.Location = New System.Drawing.Point(371, 273)
        Me.Osvobozen2023Label1.Name = "Osvobozen2023Label1"
        Me.Osvobozen2023Label1.Size = New System.Drawing.Size(31, 23)
        Me.Osvobozen2023Label1.TabIndex = 68
        Me.Osvobozen2023Label1.Text = "0"
        Me.Osvobozen2023Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Osvobozen2025Label1
        '
        Me.Osvobozen2025Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Osvobozen2025Label1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.NastaveniBindingSource, "Osvobozen2025", True))
        Me.Osvobozen2025Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Osvobozen2025Label1.Location = New System.Drawing.Point(492, 273)
        Me.Osvobozen2025Label1.Name = "Osvobozen2025Label1"
        Me.Osvobozen2025Label1.Size = New System.Drawing.Size(31, 23)
        Me.Osvobozen2025Label1.TabIndex = 88
        Me.Osvobozen2025Label1.Text = "0"
        Me.Osvobozen2025Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Parametr1CheckBox)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(23, 309)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(500, 53)
        Me.GroupBox1.TabIndex = 89
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = " Aktivace funkcí "
        '
        'Parametr1CheckBox
        '
        Me.Parametr1CheckBox.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.NastaveniBindingSource, "Parametr1", True))
        Me.Parametr1CheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Parametr1CheckBox.Location = New System.Drawing.Point(9, 23)
        Me.Parametr1CheckBox.Name = "Parametr1CheckBox"
        Me.Parametr1CheckBox.Size = New System.Drawing.Size(468, 24)
        Me.Parametr1CheckBox.TabIndex = 2
        Me.Parametr1CheckBox.Text = "deaktivovat sčítání brigád, sumářů a úlovků na kartách členů"
        Me.Parametr1CheckBox.UseVisualStyleBackColor = True
        '
        'LabelUlozeno
        '
        Me.LabelUlozeno.BackColor = System.Drawing.Color.Lime
        Me.LabelUlozeno.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelUlozeno.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.LabelUlozeno.Location = New System.Drawing.Point(240, 3)
        Me.LabelUlozeno.Name = "LabelUlozeno"
        Me.LabelUlozeno.Size = New System.Drawing.Size(75, 21)
        Me.LabelUlozeno.TabIndex = 90
        Me.LabelUlozeno.Text = "Uloženo!"
        Me.LabelUlozeno.Visible = False
        '
        'CiselnikBrigadniZatez
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(548, 393)
        Me.Controls.Add(Me.LabelUlozeno)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Osvobozen2025Label1)
        Me.Controls.Add(Me.Osvobozen2023Label1)
        Me.Controls.Add(Me.Osvobozen2024Label1)
        Me.Controls.Add(Me.Osvobozen2022Label1)
        Me.Controls.Add(Me.Osvobozen2020Label1)
        Me.Controls.Add(Me.Osvobozen2021Label1)
        Me.Controls.Add(Me.Osvobozen2019Label1)
        Me.Controls.Add(OsvobozenLabel1)
        Me.Controls.Add(DorostLabel1)
        Me.Controls.Add(Me.Dorost2025TextBox)
        Me.Controls.Add(Me.Dorost2024TextBox)
        Me.Controls.Add(Me.Dorost2023TextBox)
        Me.Controls.Add(Me.Dorost2022TextBox)
        Me.Controls.Add(Me.Dorost2021TextBox)
        Me.Controls.Add(Me.Dorost2020TextBox)
        Me.Controls.Add(Me.Dorost2019TextBox)
        Me.Controls.Add(Me.Zena2025TextBox)
        Me.Controls.Add(Me.Dite2025TextBox)
        Me.Controls.Add(Me.Funkcionar2025TextBox)
        Me.Controls.Add(Me.Sponzor2025TextBox)
        Me.Controls.Add(Me.Duchodce2025TextBox)
        Me.Controls.Add(Me.ZTP2025TextBox)
        Me.Controls.Add(Me.Invalida2025TextBox)
        Me.Controls.Add(Me.Zadne2025TextBox)
        Me.Controls.Add(Me.Zena2024TextBox)
        Me.Controls.Add(Me.Dite2024TextBox)
        Me.Controls.Add(Me.Funkcionar2024TextBox)
        Me.Controls.Add(Me.Sponzor2024TextBox)
        Me.Controls.Add(Me.Duchodce2024TextBox)
        Me.Controls.Add(Me.ZTP2024TextBox)
        Me.Controls.Add(Me.Invalida2024TextBox)
        Me.Controls.Add(Me.Zadne2024TextBox)
        Me.Controls.Add(Me.Zena2023TextBox)
        Me.Controls.Add(Me.Dite2023TextBox)
        Me.Controls.Add(Me.Funkcionar2023TextBox)
        Me.Controls.Add(Me.Sponzor2023TextBox)
        Me.Controls.Add(Me.Duchodce2023TextBox)
        Me.Controls.Add(Me.ZTP2023TextBox)
        Me.Controls.Add(Me.Invalida2023TextBox)
        Me.Controls.Add(Me.Zadne2023TextBox)
        Me.Controls.Add(Me.Zena2022TextBox)
        Me.Controls.Add(Me.Funkcionar2022TextBox)
        Me.Controls.Add(Me.Dite2022TextBox)
        Me.Controls.Add(Me.Sponzor2022TextBox)
        Me.Controls.Add(Me.Duchodce2022TextBox)
        Me.Controls.Add(Me.ZTP2022TextBox)
        Me.Controls.Add(Me.Invalida2022TextBox)
        Me.Controls.Add(Me.Zadne2022TextBox)
        Me.Controls.Add(Me.Zena2021TextBox)
        Me.Controls.Add(Me.Dite2021TextBox)
        Me.Controls.Add(Me.Funkcionar2021TextBox)
        Me.Controls.Add(Me.Sponzor2021TextBox)
        Me.Controls.Add(Me.Duchodce2021TextBox)
        Me.Controls.Add(Me.ZTP2021TextBox)
        Me.Controls.Add(Me.Invalida2021TextBox)
        Me.Controls.Add(Me.Zadne2021TextBox)
        Me.Controls.Add(Me.Zena2020TextBox)
        Me.Controls.Add(Me.Dite2020TextBox)
        Me.Controls.Add(Me.Funkcionar2020TextBox)
        Me.Controls.Add(Me.Sponzor2020TextBox)
        Me.Controls.Add(Me.Duchodce2020TextBox)
        Me.Controls.Add(Me.ZTP2020TextBox)
        Me.Controls.Add(Me.Invalida2020TextBox)
        Me.Controls.Add(Me.Zadne2020TextBox)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Zena2014Label)
        Me.Controls.Add(Me.Zena2019TextBox)
        Me.Controls.Add(Dite2014Label)
        Me.Controls.Add(Me.Dite2019TextBox)
        Me.Controls.Add(Funkcionar2014Label)
        Me.Controls.Add(Me.Funkcionar2019TextBox)
        Me.Controls.Add(Sponzor2014Label)
        Me.Controls.Add(Me.Sponzor2019TextBox)
        Me.Controls.Add(Duchodce2014Label)
        Me.Controls.Add(Me.Duchodce2019TextBox)
        Me.Controls.Add(ZTP2014Label)
        Me.Controls.Add(Me.ZTP2019TextBox)
        Me.Controls.Add(Invalida2014Label)
        Me.Controls.Add(Me.Invalida2019TextBox)
        Me.Controls.Add(Zadne2014Label)
        Me.Controls.Add(Me.Zadne2019TextBox)
        Me.Controls.Add(Me.NastaveniBindingNavigator)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "CiselnikBrigadniZatez"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Číselník Brigádní zátěž"
        CType(Me.BrigadniZatezDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NastaveniBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NastaveniBindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NastaveniBindingNavigator.ResumeLayout(False)
        Me.NastaveniBindingNavigator.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BrigadniZatezDataSet As Ryby17.BrigadniZatezDataSet
    Friend WithEvents NastaveniBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents NastaveniTableAdapter As Ryby17.BrigadniZatezDataSetTableAdapters.NastaveniTableAdapter
    Friend WithEvents TableAdapterManager As Ryby17.BrigadniZatezDataSetTableAdapters.TableAdapterManager
    Friend WithEvents NastaveniBindingNavigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NastaveniBindingNavigatorSaveItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents Zena2025TextBox As TextBox
    Friend WithEvents Dite2025TextBox As TextBox
    Friend WithEvents Funkcionar2025TextBox As TextBox
    Friend WithEvents Sponzor2025TextBox As TextBox
    Friend WithEvents Duchodce2025TextBox As TextBox
    Friend WithEvents ZTP2025TextBox As TextBox
    Friend WithEvents Invalida2025TextBox As TextBox
    Friend WithEvents Zadne2025TextBox As TextBox
    Friend WithEvents Zena2024TextBox As TextBox
    Friend WithEvents Dite2024TextBox As TextBox
    Friend WithEvents Funkcionar2024TextBox As TextBox
    Friend WithEvents Sponzor2024TextBox As TextBox
    Friend WithEvents Duchodce2024TextBox As TextBox
    Friend WithEvents ZTP2024TextBox As TextBox
    Friend WithEvents Invalida2024TextBox As TextBox
    Friend WithEvents Zadne2024TextBox As TextBox
    Friend WithEvents Zena2023TextBox As TextBox
    Friend WithEvents Dite2023TextBox As TextBox
    Friend WithEvents Funkcionar2023TextBox As TextBox
    Friend WithEvents Sponzor2023TextBox As TextBox
    Friend WithEvents Duchodce2023TextBox As TextBox
    Friend WithEvents ZTP2023TextBox As TextBox
    Friend WithEvents Invalida2023TextBox As TextBox
    Friend WithEvents Zadne2023TextBox As TextBox
    Friend WithEvents Zena2022TextBox As TextBox
    Friend WithEvents Funkcionar2022TextBox As TextBox
    Friend WithEvents Dite2022TextBox As TextBox
    Friend WithEvents Sponzor2022TextBox As TextBox
    Friend WithEvents Duchodce2022TextBox As TextBox
    Friend WithEvents ZTP2022TextBox As TextBox
    Friend WithEvents Invalida2022TextBox As TextBox
    Friend WithEvents Zadne2022TextBox As TextBox
    Friend WithEvents Zena2021TextBox As TextBox
    Friend WithEvents Dite2021TextBox As TextBox
    Friend WithEvents Funkcionar2021TextBox As TextBox
    Friend WithEvents Sponzor2021TextBox As TextBox
    Friend WithEvents Duchodce2021TextBox As TextBox
    Friend WithEvents ZTP2021TextBox As TextBox
    Friend WithEvents Invalida2021TextBox As TextBox
    Friend WithEvents Zadne2021TextBox As TextBox
    Friend WithEvents Zena2020TextBox As TextBox
    Friend WithEvents Dite2020TextBox As TextBox
    Friend WithEvents Funkcionar2020TextBox As TextBox
    Friend WithEvents Sponzor2020TextBox As TextBox
    Friend WithEvents Duchodce2020TextBox As TextBox
    Friend WithEvents ZTP2020TextBox As TextBox
    Friend WithEvents Invalida2020TextBox As TextBox
    Friend WithEvents Zadne2020TextBox As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Zena2019TextBox As TextBox
    Friend WithEvents Dite2019TextBox As TextBox
    Friend WithEvents Funkcionar2019TextBox As TextBox
    Friend WithEvents Sponzor2019TextBox As TextBox
    Friend WithEvents Duchodce2019TextBox As TextBox
    Friend WithEvents ZTP2019TextBox As TextBox
    Friend WithEvents Invalida2019TextBox As TextBox
    Friend WithEvents Zadne2019TextBox As TextBox
    Friend WithEvents Dorost2019TextBox As TextBox
    Friend WithEvents Dorost2020TextBox As TextBox
    Friend WithEvents Dorost2021TextBox As TextBox
    Friend WithEvents Dorost2022TextBox As TextBox
    Friend WithEvents Dorost2023TextBox As TextBox
    Friend WithEvents Dorost2024TextBox As TextBox
    Friend WithEvents Dorost2025TextBox As TextBox
    Friend WithEvents Osvobozen2019Label1 As Label
    Friend WithEvents Osvobozen2021Label1 As Label
    Friend WithEvents Osvobozen2020Label1 As Label
    Friend WithEvents Osvobozen2022Label1 As Label
    Friend WithEvents Osvobozen2024Label1 As Label
    Friend WithEvents Osvobozen2023Label1 As Label
    Friend WithEvents Osvobozen2025Label1 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Parametr1CheckBox As CheckBox
    Friend WithEvents LabelUlozeno As Label
End Class
