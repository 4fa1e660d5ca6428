Partial Class frmMain
    Inherits System.Windows.Forms.Form

    ' Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents comboTerrain As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents comboEffects As System.Windows.Forms.ComboBox
    Friend WithEvents comboGeometry As System.Windows.Forms.ComboBox
    Friend WithEvents comboTexture As System.Windows.Forms.ComboBox
    Friend WithEvents comboLighting As System.Windows.Forms.ComboBox
    Friend WithEvents comboDynamicShadows As System.Windows.Forms.ComboBox
    Friend WithEvents comboDynamicLight As System.Windows.Forms.ComboBox
    Friend WithEvents comboAA As System.Windows.Forms.ComboBox
    Friend WithEvents comboTextureFiltering As System.Windows.Forms.ComboBox
    Friend WithEvents trackbarViewDistanceScale As System.Windows.Forms.TrackBar
    Friend WithEvents btnGenerate As System.Windows.Forms.Button
    Friend WithEvents labelViewDistanceScale As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents comboOverallQuality As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblDisplayMode As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.comboTerrain = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.comboEffects = New System.Windows.Forms.ComboBox()
        Me.comboGeometry = New System.Windows.Forms.ComboBox()
        Me.comboTexture = New System.Windows.Forms.ComboBox()
        Me.comboLighting = New System.Windows.Forms.ComboBox()
        Me.comboDynamicShadows = New System.Windows.Forms.ComboBox()
        Me.comboDynamicLight = New System.Windows.Forms.ComboBox()
        Me.comboAA = New System.Windows.Forms.ComboBox()
        Me.comboTextureFiltering = New System.Windows.Forms.ComboBox()
        Me.trackbarViewDistanceScale = New System.Windows.Forms.TrackBar()
        Me.labelViewDistanceScale = New System.Windows.Forms.Label()
        Me.btnGenerate = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.comboOverallQuality = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblDisplayMode = New System.Windows.Forms.Label()
        CType(Me.trackbarViewDistanceScale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(8, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(368, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "CUSTOM QUALITY"
        '
        'comboTerrain
        '
        Me.comboTerrain.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.comboTerrain.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboTerrain.ForeColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.comboTerrain.Items.AddRange(New Object() {"Low", "Medium", "High"})
        Me.comboTerrain.Location = New System.Drawing.Point(224, 120)
        Me.comboTerrain.Name = "comboTerrain"
        Me.comboTerrain.Size = New System.Drawing.Size(152, 21)
        Me.comboTerrain.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial Rounded MT Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(8, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 24)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "TERRAIN"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial Rounded MT Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(8, 152)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 24)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "EFFECTS"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Arial Rounded MT Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(8, 184)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 24)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "GEOMETRY"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial Rounded MT Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(8, 216)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 24)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "TEXTURE"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Arial Rounded MT Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(8, 248)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 24)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "LIGHTING"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Arial Rounded MT Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(8, 280)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(144, 24)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "DYNAMIC SHADOWS"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial Rounded MT Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(8, 312)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(144, 24)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "DYNAMIC LIGHT"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial Rounded MT Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(8, 344)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(144, 24)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "ANTI-ALIASING"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial Rounded MT Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(8, 376)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(152, 24)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "TEXTURE FILTERING"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial Rounded MT Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(8, 408)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(144, 24)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "VIEW DISTANCE SCALE"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comboEffects
        '
        Me.comboEffects.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.comboEffects.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboEffects.ForeColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.comboEffects.Items.AddRange(New Object() {"Low", "Medium", "High"})
        Me.comboEffects.Location = New System.Drawing.Point(224, 152)
        Me.comboEffects.Name = "comboEffects"
        Me.comboEffects.Size = New System.Drawing.Size(152, 21)
        Me.comboEffects.TabIndex = 1
        '
        'comboGeometry
        '
        Me.comboGeometry.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.comboGeometry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboGeometry.ForeColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.comboGeometry.Items.AddRange(New Object() {"Low", "Medium", "High"})
        Me.comboGeometry.Location = New System.Drawing.Point(224, 184)
        Me.comboGeometry.Name = "comboGeometry"
        Me.comboGeometry.Size = New System.Drawing.Size(152, 21)
        Me.comboGeometry.TabIndex = 3
        '
        'comboTexture
        '
        Me.comboTexture.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.comboTexture.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboTexture.ForeColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.comboTexture.Items.AddRange(New Object() {"Low", "Medium", "High"})
        Me.comboTexture.Location = New System.Drawing.Point(224, 216)
        Me.comboTexture.Name = "comboTexture"
        Me.comboTexture.Size = New System.Drawing.Size(152, 21)
        Me.comboTexture.TabIndex = 4
        '
        'comboLighting
        '
        Me.comboLighting.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.comboLighting.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboLighting.ForeColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.comboLighting.Items.AddRange(New Object() {"Low", "Medium", "High"})
        Me.comboLighting.Location = New System.Drawing.Point(224, 248)
        Me.comboLighting.Name = "comboLighting"
        Me.comboLighting.Size = New System.Drawing.Size(152, 21)
        Me.comboLighting.TabIndex = 5
        '
        'comboDynamicShadows
        '
        Me.comboDynamicShadows.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.comboDynamicShadows.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboDynamicShadows.ForeColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.comboDynamicShadows.Items.AddRange(New Object() {"Off", "Low", "Medium", "High"})
        Me.comboDynamicShadows.Location = New System.Drawing.Point(224, 280)
        Me.comboDynamicShadows.Name = "comboDynamicShadows"
        Me.comboDynamicShadows.Size = New System.Drawing.Size(152, 21)
        Me.comboDynamicShadows.TabIndex = 6
        '
        'comboDynamicLight
        '
        Me.comboDynamicLight.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.comboDynamicLight.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboDynamicLight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.comboDynamicLight.Items.AddRange(New Object() {"Off", "Low", "Medium", "High"})
        Me.comboDynamicLight.Location = New System.Drawing.Point(224, 312)
        Me.comboDynamicLight.Name = "comboDynamicLight"
        Me.comboDynamicLight.Size = New System.Drawing.Size(152, 21)
        Me.comboDynamicLight.TabIndex = 7
        '
        'comboAA
        '
        Me.comboAA.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.comboAA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboAA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.comboAA.Items.AddRange(New Object() {"Off", "2x", "4x", "6x"})
        Me.comboAA.Location = New System.Drawing.Point(224, 344)
        Me.comboAA.Name = "comboAA"
        Me.comboAA.Size = New System.Drawing.Size(152, 21)
        Me.comboAA.TabIndex = 8
        '
        'comboTextureFiltering
        '
        Me.comboTextureFiltering.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.comboTextureFiltering.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboTextureFiltering.ForeColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.comboTextureFiltering.Items.AddRange(New Object() {"Low", "Medium", "High"})
        Me.comboTextureFiltering.Location = New System.Drawing.Point(224, 376)
        Me.comboTextureFiltering.Name = "comboTextureFiltering"
        Me.comboTextureFiltering.Size = New System.Drawing.Size(152, 21)
        Me.comboTextureFiltering.TabIndex = 9
        '
        'trackbarViewDistanceScale
        '
        Me.trackbarViewDistanceScale.AutoSize = False
        Me.trackbarViewDistanceScale.LargeChange = 10
        Me.trackbarViewDistanceScale.Location = New System.Drawing.Point(216, 408)
        Me.trackbarViewDistanceScale.Maximum = 100
        Me.trackbarViewDistanceScale.Minimum = 50
        Me.trackbarViewDistanceScale.Name = "trackbarViewDistanceScale"
        Me.trackbarViewDistanceScale.Size = New System.Drawing.Size(168, 32)
        Me.trackbarViewDistanceScale.TabIndex = 10
        Me.trackbarViewDistanceScale.Value = 50
        '
        'labelViewDistanceScale
        '
        Me.labelViewDistanceScale.Font = New System.Drawing.Font("Arial Rounded MT Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelViewDistanceScale.ForeColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.labelViewDistanceScale.Location = New System.Drawing.Point(176, 408)
        Me.labelViewDistanceScale.Name = "labelViewDistanceScale"
        Me.labelViewDistanceScale.Size = New System.Drawing.Size(40, 24)
        Me.labelViewDistanceScale.TabIndex = 7
        Me.labelViewDistanceScale.Text = "100%"
        Me.labelViewDistanceScale.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnGenerate
        '
        Me.btnGenerate.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.btnGenerate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGenerate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.btnGenerate.Location = New System.Drawing.Point(136, 448)
        Me.btnGenerate.Name = "btnGenerate"
        Me.btnGenerate.Size = New System.Drawing.Size(112, 24)
        Me.btnGenerate.TabIndex = 11
        Me.btnGenerate.Text = "Generate"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Arial Rounded MT Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(8, 64)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(160, 24)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "OVERALL QUALITY"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'comboOverallQuality
        '
        Me.comboOverallQuality.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.comboOverallQuality.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboOverallQuality.ForeColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.comboOverallQuality.Items.AddRange(New Object() {"Low", "Medium", "High"})
        Me.comboOverallQuality.Location = New System.Drawing.Point(224, 64)
        Me.comboOverallQuality.Name = "comboOverallQuality"
        Me.comboOverallQuality.Size = New System.Drawing.Size(152, 21)
        Me.comboOverallQuality.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(86, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(86, Byte), Integer))
        Me.Label13.Font = New System.Drawing.Font("Arial Rounded MT Bold", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(8, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(368, 16)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "VIDEO OPTIONS"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial Rounded MT Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(8, 32)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(100, 24)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "DISPLAY MODE"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDisplayMode
        '
        Me.lblDisplayMode.Font = New System.Drawing.Font("Arial Rounded MT Bold", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplayMode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.lblDisplayMode.Location = New System.Drawing.Point(232, 32)
        Me.lblDisplayMode.Name = "lblDisplayMode"
        Me.lblDisplayMode.Size = New System.Drawing.Size(144, 24)
        Me.lblDisplayMode.TabIndex = 7
        Me.lblDisplayMode.Text = "800x600@85Hz"
        Me.lblDisplayMode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(384, 486)
        Me.Controls.Add(Me.btnGenerate)
        Me.Controls.Add(Me.trackbarViewDistanceScale)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.comboTerrain)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.comboEffects)
        Me.Controls.Add(Me.comboGeometry)
        Me.Controls.Add(Me.comboTexture)
        Me.Controls.Add(Me.comboLighting)
        Me.Controls.Add(Me.comboDynamicShadows)
        Me.Controls.Add(Me.comboDynamicLight)
        Me.Controls.Add(Me.comboAA)
        Me.Controls.Add(Me.comboTextureFiltering)
        Me.Controls.Add(Me.labelViewDistanceScale)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.comboOverallQuality)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblDisplayMode)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.Text = "BF2 Video Config Generator"
        CType(Me.trackbarViewDistanceScale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
