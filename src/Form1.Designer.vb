Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ExitButton = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenSCENEBINToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateSCENEBINToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReloadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CreateChangesPatchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApplyChangesPatchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ForEnemy = New System.Windows.Forms.ToolStripMenuItem()
        Me.ForAttack = New System.Windows.Forms.ToolStripMenuItem()
        Me.ByNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ByIndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnusedIndex = New System.Windows.Forms.ToolStripMenuItem()
        Me.DumpsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InitialSetupDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CameraDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormationDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EnemyNamesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AttackAnimationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AttackDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AttacksByIndexesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteSceneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormLoaded = New System.Windows.Forms.CheckBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.AttackPropertiesGroup = New System.Windows.Forms.GroupBox()
        Me.AttackPropUnused5 = New System.Windows.Forms.CheckBox()
        Me.AttackPropUnused4 = New System.Windows.Forms.CheckBox()
        Me.AttackPropUnused3 = New System.Windows.Forms.CheckBox()
        Me.AttackPropNoReTarget = New System.Windows.Forms.CheckBox()
        Me.AttackPropDefIgnore = New System.Windows.Forms.CheckBox()
        Me.AttackPropReflect = New System.Windows.Forms.CheckBox()
        Me.AttackPropMiss = New System.Windows.Forms.CheckBox()
        Me.AttackPropIgnoreStatDef = New System.Windows.Forms.CheckBox()
        Me.AttackPropBBeam = New System.Windows.Forms.CheckBox()
        Me.AttackPropDrainMP = New System.Windows.Forms.CheckBox()
        Me.AttackPropDrain = New System.Windows.Forms.CheckBox()
        Me.AttackPropUnused2 = New System.Windows.Forms.CheckBox()
        Me.AttackPropUnused1 = New System.Windows.Forms.CheckBox()
        Me.AttackProp0002 = New System.Windows.Forms.CheckBox()
        Me.AttackPropMP = New System.Windows.Forms.CheckBox()
        Me.AttackPropCritical = New System.Windows.Forms.CheckBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.AttackEffects = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.AttackEffectMod = New System.Windows.Forms.TextBox()
        Me.AttackMPCost = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.AttackRestore = New System.Windows.Forms.ComboBox()
        Me.AttackIDLabel = New System.Windows.Forms.Label()
        Me.AttackAttackPerc = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.AttackImpactAnim = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.AttackTargetAnim = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.AttackAnimID = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.AttackImpactSound = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.AttackStrength = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.AttackDamage = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.AttackCameraSing = New System.Windows.Forms.TextBox()
        Me.AttackCameraMult = New System.Windows.Forms.TextBox()
        Me.AttackStatusGroup = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.AttackStatusCure = New System.Windows.Forms.CheckBox()
        Me.AttackStatusToggle = New System.Windows.Forms.CheckBox()
        Me.AttackStatusImprisoned = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.AttackStatusChance = New System.Windows.Forms.TextBox()
        Me.AttackStatusLuckyGirl = New System.Windows.Forms.CheckBox()
        Me.AttackStatusResist = New System.Windows.Forms.CheckBox()
        Me.AttackStatusDeathForce = New System.Windows.Forms.CheckBox()
        Me.AttackStatusDualDrain = New System.Windows.Forms.CheckBox()
        Me.AttackStatusDarkness = New System.Windows.Forms.CheckBox()
        Me.AttackStatusParalysis = New System.Windows.Forms.CheckBox()
        Me.AttackStatusPeerless = New System.Windows.Forms.CheckBox()
        Me.AttackStatusBerserk = New System.Windows.Forms.CheckBox()
        Me.AttackStatusManip = New System.Windows.Forms.CheckBox()
        Me.AttackStatusDSentence = New System.Windows.Forms.CheckBox()
        Me.AttackStatusShield = New System.Windows.Forms.CheckBox()
        Me.AttackStatusDual = New System.Windows.Forms.CheckBox()
        Me.AttackStatusReflect = New System.Windows.Forms.CheckBox()
        Me.AttackStatusMBarrier = New System.Windows.Forms.CheckBox()
        Me.AttackStatusBarrier = New System.Windows.Forms.CheckBox()
        Me.AttackStatusRegen = New System.Windows.Forms.CheckBox()
        Me.AttackStatusPetrify = New System.Windows.Forms.CheckBox()
        Me.AttackStatusSlowNumb = New System.Windows.Forms.CheckBox()
        Me.AttackStatusMini = New System.Windows.Forms.CheckBox()
        Me.AttackStatusFrog = New System.Windows.Forms.CheckBox()
        Me.AttackStatusStop = New System.Windows.Forms.CheckBox()
        Me.AttackStatusSlow = New System.Windows.Forms.CheckBox()
        Me.AttackStatusHaste = New System.Windows.Forms.CheckBox()
        Me.AttackStatusSilence = New System.Windows.Forms.CheckBox()
        Me.AttackStatusConfusion = New System.Windows.Forms.CheckBox()
        Me.AttackStatusFury = New System.Windows.Forms.CheckBox()
        Me.AttackStatusSadness = New System.Windows.Forms.CheckBox()
        Me.AttackStatusPoison = New System.Windows.Forms.CheckBox()
        Me.AttackStatusSleep = New System.Windows.Forms.CheckBox()
        Me.AttackStatusNearDeath = New System.Windows.Forms.CheckBox()
        Me.AttackStatusDeath = New System.Windows.Forms.CheckBox()
        Me.AttackElementGroup = New System.Windows.Forms.GroupBox()
        Me.AttackElemHidden = New System.Windows.Forms.CheckBox()
        Me.AttackElemShout = New System.Windows.Forms.CheckBox()
        Me.AttackElemPunch = New System.Windows.Forms.CheckBox()
        Me.AttackElemShoot = New System.Windows.Forms.CheckBox()
        Me.AttackElemHit = New System.Windows.Forms.CheckBox()
        Me.AttackElemCut = New System.Windows.Forms.CheckBox()
        Me.AttackElemHealth = New System.Windows.Forms.CheckBox()
        Me.AttackElemHoly = New System.Windows.Forms.CheckBox()
        Me.AttackElemWind = New System.Windows.Forms.CheckBox()
        Me.AttackElemWater = New System.Windows.Forms.CheckBox()
        Me.AttackElemGravity = New System.Windows.Forms.CheckBox()
        Me.AttackElemPoison = New System.Windows.Forms.CheckBox()
        Me.AttackElemEarth = New System.Windows.Forms.CheckBox()
        Me.AttackElemBolt = New System.Windows.Forms.CheckBox()
        Me.AttackElemIce = New System.Windows.Forms.CheckBox()
        Me.AttackElemFire = New System.Windows.Forms.CheckBox()
        Me.AttackList = New System.Windows.Forms.ListBox()
        Me.AttackTargetGroup = New System.Windows.Forms.GroupBox()
        Me.AttackTargetRandom = New System.Windows.Forms.CheckBox()
        Me.AttackTargetAllRows = New System.Windows.Forms.CheckBox()
        Me.AttackTargetRange = New System.Windows.Forms.CheckBox()
        Me.AttackTargetOneRow = New System.Windows.Forms.CheckBox()
        Me.AttackTargetToggle = New System.Windows.Forms.CheckBox()
        Me.AttackTargetMultiple = New System.Windows.Forms.CheckBox()
        Me.AttackTargetEnemies = New System.Windows.Forms.CheckBox()
        Me.AttackTargetEnable = New System.Windows.Forms.CheckBox()
        Me.SceneName = New System.Windows.Forms.ComboBox()
        Me.AttackName = New System.Windows.Forms.TextBox()
        Me.Changed = New System.Windows.Forms.CheckBox()
        Me.EditAI = New System.Windows.Forms.Button()
        Me.AttackIndex = New System.Windows.Forms.TextBox()
        Me.Animation = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ClearAll = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Clear = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyAttackMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CopyAttack = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteAttack = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchIndex = New System.Windows.Forms.ToolStripMenuItem()
        Me.SyncAttacks = New System.Windows.Forms.ToolStripMenuItem()
        Dim DeleteAttack As System.Windows.Forms.ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.AttackPropertiesGroup.SuspendLayout()
        Me.AttackStatusGroup.SuspendLayout()
        Me.AttackElementGroup.SuspendLayout()
        Me.AttackTargetGroup.SuspendLayout()
        Me.ClearAll.SuspendLayout()
        Me.CopyAttackMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'DeleteAttack
        '
        DeleteAttack.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        DeleteAttack.Name = "DeleteAttack"
        DeleteAttack.Size = New System.Drawing.Size(172, 22)
        DeleteAttack.Text = "Delete Attack"
        AddHandler DeleteAttack.Click, AddressOf Me.DeleteAttack_Click
        '
        'ExitButton
        '
        Me.ExitButton.Location = New System.Drawing.Point(623, 522)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(73, 25)
        Me.ExitButton.TabIndex = 1
        Me.ExitButton.Text = "Close"
        Me.ExitButton.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.SearchToolStripMenuItem, Me.DumpsToolStripMenuItem, Me.DeleteSceneToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(702, 24)
        Me.MenuStrip1.TabIndex = 3
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenSCENEBINToolStripMenuItem, Me.CreateSCENEBINToolStripMenuItem, Me.ToolStripMenuItem1, Me.ReloadToolStripMenuItem, Me.ToolStripMenuItem2, Me.CreateChangesPatchToolStripMenuItem, Me.ApplyChangesPatchToolStripMenuItem, Me.ToolStripSeparator2, Me.CloseToolStripMenuItem})
        Me.FileToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "File"
        Me.FileToolStripMenuItem.TextImageRelation = System.Windows.Forms.TextImageRelation.Overlay
        '
        'OpenSCENEBINToolStripMenuItem
        '
        Me.OpenSCENEBINToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.OpenSCENEBINToolStripMenuItem.Name = "OpenSCENEBINToolStripMenuItem"
        Me.OpenSCENEBINToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.OpenSCENEBINToolStripMenuItem.Text = "Open SCENE.BIN"
        '
        'CreateSCENEBINToolStripMenuItem
        '
        Me.CreateSCENEBINToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.CreateSCENEBINToolStripMenuItem.Name = "CreateSCENEBINToolStripMenuItem"
        Me.CreateSCENEBINToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.CreateSCENEBINToolStripMenuItem.Text = "Create SCENE.BIN"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(179, 6)
        Me.ToolStripMenuItem1.Visible = False
        '
        'ReloadToolStripMenuItem
        '
        Me.ReloadToolStripMenuItem.Name = "ReloadToolStripMenuItem"
        Me.ReloadToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.ReloadToolStripMenuItem.Text = "Reload"
        Me.ReloadToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(179, 6)
        '
        'CreateChangesPatchToolStripMenuItem
        '
        Me.CreateChangesPatchToolStripMenuItem.Name = "CreateChangesPatchToolStripMenuItem"
        Me.CreateChangesPatchToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.CreateChangesPatchToolStripMenuItem.Text = "Create Changes Patch"
        '
        'ApplyChangesPatchToolStripMenuItem
        '
        Me.ApplyChangesPatchToolStripMenuItem.Name = "ApplyChangesPatchToolStripMenuItem"
        Me.ApplyChangesPatchToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.ApplyChangesPatchToolStripMenuItem.Text = "Apply Changes Patch"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(179, 6)
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ForEnemy, Me.ForAttack, Me.UnusedIndex})
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.SearchToolStripMenuItem.Text = "Search"
        '
        'ForEnemy
        '
        Me.ForEnemy.Name = "ForEnemy"
        Me.ForEnemy.Size = New System.Drawing.Size(172, 22)
        Me.ForEnemy.Text = "For Enemy"
        '
        'ForAttack
        '
        Me.ForAttack.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ByNameToolStripMenuItem, Me.ByIndexToolStripMenuItem})
        Me.ForAttack.Name = "ForAttack"
        Me.ForAttack.Size = New System.Drawing.Size(172, 22)
        Me.ForAttack.Text = "For Attack"
        '
        'ByNameToolStripMenuItem
        '
        Me.ByNameToolStripMenuItem.Name = "ByNameToolStripMenuItem"
        Me.ByNameToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.ByNameToolStripMenuItem.Text = "By Name"
        '
        'ByIndexToolStripMenuItem
        '
        Me.ByIndexToolStripMenuItem.Name = "ByIndexToolStripMenuItem"
        Me.ByIndexToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.ByIndexToolStripMenuItem.Text = "By Index"
        '
        'UnusedIndex
        '
        Me.UnusedIndex.Name = "UnusedIndex"
        Me.UnusedIndex.Size = New System.Drawing.Size(172, 22)
        Me.UnusedIndex.Text = "For Unused Indecies"
        '
        'DumpsToolStripMenuItem
        '
        Me.DumpsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InitialSetupDataToolStripMenuItem, Me.CameraDataToolStripMenuItem, Me.FormationDataToolStripMenuItem, Me.ToolStripSeparator1, Me.EnemyNamesToolStripMenuItem, Me.AttackAnimationsToolStripMenuItem, Me.AttackDataToolStripMenuItem, Me.AttacksByIndexesToolStripMenuItem})
        Me.DumpsToolStripMenuItem.Name = "DumpsToolStripMenuItem"
        Me.DumpsToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.DumpsToolStripMenuItem.Text = "Dump data"
        '
        'InitialSetupDataToolStripMenuItem
        '
        Me.InitialSetupDataToolStripMenuItem.Name = "InitialSetupDataToolStripMenuItem"
        Me.InitialSetupDataToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.InitialSetupDataToolStripMenuItem.Text = "Initial Setup Data"
        '
        'CameraDataToolStripMenuItem
        '
        Me.CameraDataToolStripMenuItem.Name = "CameraDataToolStripMenuItem"
        Me.CameraDataToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.CameraDataToolStripMenuItem.Text = "Camera Data"
        '
        'FormationDataToolStripMenuItem
        '
        Me.FormationDataToolStripMenuItem.Name = "FormationDataToolStripMenuItem"
        Me.FormationDataToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.FormationDataToolStripMenuItem.Text = "Formation Data"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(157, 6)
        '
        'EnemyNamesToolStripMenuItem
        '
        Me.EnemyNamesToolStripMenuItem.Name = "EnemyNamesToolStripMenuItem"
        Me.EnemyNamesToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.EnemyNamesToolStripMenuItem.Text = "Enemy Names"
        '
        'AttackAnimationsToolStripMenuItem
        '
        Me.AttackAnimationsToolStripMenuItem.Name = "AttackAnimationsToolStripMenuItem"
        Me.AttackAnimationsToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.AttackAnimationsToolStripMenuItem.Text = "Attack Animations"
        '
        'AttackDataToolStripMenuItem
        '
        Me.AttackDataToolStripMenuItem.Name = "AttackDataToolStripMenuItem"
        Me.AttackDataToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.AttackDataToolStripMenuItem.Text = "Attack Data"
        '
        'AttacksByIndexesToolStripMenuItem
        '
        Me.AttacksByIndexesToolStripMenuItem.Name = "AttacksByIndexesToolStripMenuItem"
        Me.AttacksByIndexesToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.AttacksByIndexesToolStripMenuItem.Text = "Attacks by index"
        '
        'DeleteSceneToolStripMenuItem
        '
        Me.DeleteSceneToolStripMenuItem.Name = "DeleteSceneToolStripMenuItem"
        Me.DeleteSceneToolStripMenuItem.Size = New System.Drawing.Size(81, 20)
        Me.DeleteSceneToolStripMenuItem.Text = "Delete scene"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'FormLoaded
        '
        Me.FormLoaded.AutoSize = True
        Me.FormLoaded.Location = New System.Drawing.Point(321, 527)
        Me.FormLoaded.Name = "FormLoaded"
        Me.FormLoaded.Size = New System.Drawing.Size(81, 17)
        Me.FormLoaded.TabIndex = 6
        Me.FormLoaded.Text = "CheckBox1"
        Me.FormLoaded.UseVisualStyleBackColor = True
        Me.FormLoaded.Visible = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(270, 522)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(336, 23)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 75
        '
        'AttackPropertiesGroup
        '
        Me.AttackPropertiesGroup.Controls.Add(Me.AttackPropUnused5)
        Me.AttackPropertiesGroup.Controls.Add(Me.AttackPropUnused4)
        Me.AttackPropertiesGroup.Controls.Add(Me.AttackPropUnused3)
        Me.AttackPropertiesGroup.Controls.Add(Me.AttackPropNoReTarget)
        Me.AttackPropertiesGroup.Controls.Add(Me.AttackPropDefIgnore)
        Me.AttackPropertiesGroup.Controls.Add(Me.AttackPropReflect)
        Me.AttackPropertiesGroup.Controls.Add(Me.AttackPropMiss)
        Me.AttackPropertiesGroup.Controls.Add(Me.AttackPropIgnoreStatDef)
        Me.AttackPropertiesGroup.Controls.Add(Me.AttackPropBBeam)
        Me.AttackPropertiesGroup.Controls.Add(Me.AttackPropDrainMP)
        Me.AttackPropertiesGroup.Controls.Add(Me.AttackPropDrain)
        Me.AttackPropertiesGroup.Controls.Add(Me.AttackPropUnused2)
        Me.AttackPropertiesGroup.Controls.Add(Me.AttackPropUnused1)
        Me.AttackPropertiesGroup.Controls.Add(Me.AttackProp0002)
        Me.AttackPropertiesGroup.Controls.Add(Me.AttackPropMP)
        Me.AttackPropertiesGroup.Controls.Add(Me.AttackPropCritical)
        Me.AttackPropertiesGroup.Location = New System.Drawing.Point(334, 394)
        Me.AttackPropertiesGroup.Name = "AttackPropertiesGroup"
        Me.AttackPropertiesGroup.Size = New System.Drawing.Size(356, 89)
        Me.AttackPropertiesGroup.TabIndex = 72
        Me.AttackPropertiesGroup.TabStop = False
        Me.AttackPropertiesGroup.Text = "Attack Properties"
        '
        'AttackPropUnused5
        '
        Me.AttackPropUnused5.AccessibleDescription = "15"
        Me.AttackPropUnused5.AutoSize = True
        Me.AttackPropUnused5.Location = New System.Drawing.Point(271, 63)
        Me.AttackPropUnused5.Name = "AttackPropUnused5"
        Me.AttackPropUnused5.Size = New System.Drawing.Size(69, 17)
        Me.AttackPropUnused5.TabIndex = 15
        Me.AttackPropUnused5.Text = "Unused5"
        Me.AttackPropUnused5.UseVisualStyleBackColor = True
        '
        'AttackPropUnused4
        '
        Me.AttackPropUnused4.AccessibleDescription = "14"
        Me.AttackPropUnused4.AutoSize = True
        Me.AttackPropUnused4.Location = New System.Drawing.Point(271, 48)
        Me.AttackPropUnused4.Name = "AttackPropUnused4"
        Me.AttackPropUnused4.Size = New System.Drawing.Size(69, 17)
        Me.AttackPropUnused4.TabIndex = 14
        Me.AttackPropUnused4.Text = "Unused4"
        Me.AttackPropUnused4.UseVisualStyleBackColor = True
        '
        'AttackPropUnused3
        '
        Me.AttackPropUnused3.AccessibleDescription = "12"
        Me.AttackPropUnused3.AutoSize = True
        Me.AttackPropUnused3.Location = New System.Drawing.Point(271, 18)
        Me.AttackPropUnused3.Name = "AttackPropUnused3"
        Me.AttackPropUnused3.Size = New System.Drawing.Size(69, 17)
        Me.AttackPropUnused3.TabIndex = 12
        Me.AttackPropUnused3.Text = "Unused3"
        Me.AttackPropUnused3.UseVisualStyleBackColor = True
        '
        'AttackPropNoReTarget
        '
        Me.AttackPropNoReTarget.AccessibleDescription = "11"
        Me.AttackPropNoReTarget.AutoSize = True
        Me.AttackPropNoReTarget.Location = New System.Drawing.Point(170, 64)
        Me.AttackPropNoReTarget.Name = "AttackPropNoReTarget"
        Me.AttackPropNoReTarget.Size = New System.Drawing.Size(91, 17)
        Me.AttackPropNoReTarget.TabIndex = 11
        Me.AttackPropNoReTarget.Text = "No Re-Target"
        Me.AttackPropNoReTarget.UseVisualStyleBackColor = True
        '
        'AttackPropDefIgnore
        '
        Me.AttackPropDefIgnore.AccessibleDescription = "10"
        Me.AttackPropDefIgnore.AutoSize = True
        Me.AttackPropDefIgnore.Location = New System.Drawing.Point(170, 47)
        Me.AttackPropDefIgnore.Name = "AttackPropDefIgnore"
        Me.AttackPropDefIgnore.Size = New System.Drawing.Size(84, 17)
        Me.AttackPropDefIgnore.TabIndex = 10
        Me.AttackPropDefIgnore.Text = "Def Ignoring"
        Me.AttackPropDefIgnore.UseVisualStyleBackColor = True
        '
        'AttackPropReflect
        '
        Me.AttackPropReflect.AccessibleDescription = "9"
        Me.AttackPropReflect.AutoSize = True
        Me.AttackPropReflect.Location = New System.Drawing.Point(170, 33)
        Me.AttackPropReflect.Name = "AttackPropReflect"
        Me.AttackPropReflect.Size = New System.Drawing.Size(80, 17)
        Me.AttackPropReflect.TabIndex = 9
        Me.AttackPropReflect.Text = "Reflectable"
        Me.AttackPropReflect.UseVisualStyleBackColor = True
        '
        'AttackPropMiss
        '
        Me.AttackPropMiss.AccessibleDescription = "8"
        Me.AttackPropMiss.AutoSize = True
        Me.AttackPropMiss.Location = New System.Drawing.Point(170, 18)
        Me.AttackPropMiss.Name = "AttackPropMiss"
        Me.AttackPropMiss.Size = New System.Drawing.Size(102, 17)
        Me.AttackPropMiss.TabIndex = 8
        Me.AttackPropMiss.Text = "Miss if not Dead"
        Me.AttackPropMiss.UseVisualStyleBackColor = True
        '
        'AttackPropIgnoreStatDef
        '
        Me.AttackPropIgnoreStatDef.AccessibleDescription = "7"
        Me.AttackPropIgnoreStatDef.AutoSize = True
        Me.AttackPropIgnoreStatDef.Location = New System.Drawing.Point(75, 64)
        Me.AttackPropIgnoreStatDef.Name = "AttackPropIgnoreStatDef"
        Me.AttackPropIgnoreStatDef.Size = New System.Drawing.Size(98, 17)
        Me.AttackPropIgnoreStatDef.TabIndex = 7
        Me.AttackPropIgnoreStatDef.Text = "Ignore Stat Def"
        Me.AttackPropIgnoreStatDef.UseVisualStyleBackColor = True
        '
        'AttackPropBBeam
        '
        Me.AttackPropBBeam.AccessibleDescription = "6"
        Me.AttackPropBBeam.AutoSize = True
        Me.AttackPropBBeam.Location = New System.Drawing.Point(75, 49)
        Me.AttackPropBBeam.Name = "AttackPropBBeam"
        Me.AttackPropBBeam.Size = New System.Drawing.Size(89, 17)
        Me.AttackPropBBeam.TabIndex = 6
        Me.AttackPropBBeam.Text = "Blade Beam?"
        Me.AttackPropBBeam.UseVisualStyleBackColor = True
        '
        'AttackPropDrainMP
        '
        Me.AttackPropDrainMP.AccessibleDescription = "5"
        Me.AttackPropDrainMP.AutoSize = True
        Me.AttackPropDrainMP.Location = New System.Drawing.Point(75, 34)
        Me.AttackPropDrainMP.Name = "AttackPropDrainMP"
        Me.AttackPropDrainMP.Size = New System.Drawing.Size(90, 17)
        Me.AttackPropDrainMP.TabIndex = 5
        Me.AttackPropDrainMP.Text = "Drain HP/MP"
        Me.AttackPropDrainMP.UseVisualStyleBackColor = True
        '
        'AttackPropDrain
        '
        Me.AttackPropDrain.AccessibleDescription = "4"
        Me.AttackPropDrain.AutoSize = True
        Me.AttackPropDrain.Location = New System.Drawing.Point(75, 19)
        Me.AttackPropDrain.Name = "AttackPropDrain"
        Me.AttackPropDrain.Size = New System.Drawing.Size(73, 17)
        Me.AttackPropDrain.TabIndex = 4
        Me.AttackPropDrain.Text = "DrainDmg"
        Me.AttackPropDrain.UseVisualStyleBackColor = True
        '
        'AttackPropUnused2
        '
        Me.AttackPropUnused2.AccessibleDescription = "3"
        Me.AttackPropUnused2.AutoSize = True
        Me.AttackPropUnused2.Location = New System.Drawing.Point(6, 64)
        Me.AttackPropUnused2.Name = "AttackPropUnused2"
        Me.AttackPropUnused2.Size = New System.Drawing.Size(69, 17)
        Me.AttackPropUnused2.TabIndex = 3
        Me.AttackPropUnused2.Text = "Unused2"
        Me.AttackPropUnused2.UseVisualStyleBackColor = True
        '
        'AttackPropUnused1
        '
        Me.AttackPropUnused1.AccessibleDescription = "2"
        Me.AttackPropUnused1.AutoSize = True
        Me.AttackPropUnused1.Location = New System.Drawing.Point(6, 49)
        Me.AttackPropUnused1.Name = "AttackPropUnused1"
        Me.AttackPropUnused1.Size = New System.Drawing.Size(65, 17)
        Me.AttackPropUnused1.TabIndex = 2
        Me.AttackPropUnused1.Text = "Physical"
        Me.AttackPropUnused1.UseVisualStyleBackColor = True
        '
        'AttackProp0002
        '
        Me.AttackProp0002.AccessibleDescription = "1"
        Me.AttackProp0002.AutoSize = True
        Me.AttackProp0002.Location = New System.Drawing.Point(6, 34)
        Me.AttackProp0002.Name = "AttackProp0002"
        Me.AttackProp0002.Size = New System.Drawing.Size(56, 17)
        Me.AttackProp0002.TabIndex = 1
        Me.AttackProp0002.Text = "0002h"
        Me.AttackProp0002.UseVisualStyleBackColor = True
        '
        'AttackPropMP
        '
        Me.AttackPropMP.AccessibleDescription = "0"
        Me.AttackPropMP.AutoSize = True
        Me.AttackPropMP.Location = New System.Drawing.Point(6, 19)
        Me.AttackPropMP.Name = "AttackPropMP"
        Me.AttackPropMP.Size = New System.Drawing.Size(70, 17)
        Me.AttackPropMP.TabIndex = 0
        Me.AttackPropMP.Text = "AffectMP"
        Me.AttackPropMP.UseVisualStyleBackColor = True
        '
        'AttackPropCritical
        '
        Me.AttackPropCritical.AccessibleDescription = "13"
        Me.AttackPropCritical.AutoSize = True
        Me.AttackPropCritical.Location = New System.Drawing.Point(271, 33)
        Me.AttackPropCritical.Name = "AttackPropCritical"
        Me.AttackPropCritical.Size = New System.Drawing.Size(78, 17)
        Me.AttackPropCritical.TabIndex = 13
        Me.AttackPropCritical.Text = "Critical Hits"
        Me.AttackPropCritical.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(155, 492)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(92, 13)
        Me.Label26.TabIndex = 71
        Me.Label26.Text = "Additional Effects:"
        '
        'AttackEffects
        '
        Me.AttackEffects.AccessibleDescription = "18"
        Me.AttackEffects.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AttackEffects.FormattingEnabled = True
        Me.AttackEffects.Location = New System.Drawing.Point(258, 489)
        Me.AttackEffects.Name = "AttackEffects"
        Me.AttackEffects.Size = New System.Drawing.Size(432, 21)
        Me.AttackEffects.TabIndex = 70
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(155, 466)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(78, 13)
        Me.Label25.TabIndex = 69
        Me.Label25.Text = "Effect Modifier:"
        '
        'AttackEffectMod
        '
        Me.AttackEffectMod.AccessibleDescription = "255"
        Me.AttackEffectMod.Location = New System.Drawing.Point(258, 463)
        Me.AttackEffectMod.MaxLength = 3
        Me.AttackEffectMod.Name = "AttackEffectMod"
        Me.AttackEffectMod.Size = New System.Drawing.Size(30, 20)
        Me.AttackEffectMod.TabIndex = 68
        '
        'AttackMPCost
        '
        Me.AttackMPCost.AccessibleDescription = "65535"
        Me.AttackMPCost.Location = New System.Drawing.Point(258, 399)
        Me.AttackMPCost.MaxLength = 5
        Me.AttackMPCost.Name = "AttackMPCost"
        Me.AttackMPCost.Size = New System.Drawing.Size(52, 20)
        Me.AttackMPCost.TabIndex = 67
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(155, 402)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(50, 13)
        Me.Label24.TabIndex = 66
        Me.Label24.Text = "MP Cost:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(155, 428)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(89, 13)
        Me.Label23.TabIndex = 65
        Me.Label23.Text = "Restore Type: (?)"
        '
        'AttackRestore
        '
        Me.AttackRestore.AccessibleDescription = "16"
        Me.AttackRestore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AttackRestore.FormattingEnabled = True
        Me.AttackRestore.Location = New System.Drawing.Point(258, 425)
        Me.AttackRestore.Name = "AttackRestore"
        Me.AttackRestore.Size = New System.Drawing.Size(70, 21)
        Me.AttackRestore.TabIndex = 64
        '
        'AttackIDLabel
        '
        Me.AttackIDLabel.AutoSize = True
        Me.AttackIDLabel.Location = New System.Drawing.Point(245, 80)
        Me.AttackIDLabel.Name = "AttackIDLabel"
        Me.AttackIDLabel.Size = New System.Drawing.Size(45, 13)
        Me.AttackIDLabel.TabIndex = 63
        Me.AttackIDLabel.Text = "Label22"
        '
        'AttackAttackPerc
        '
        Me.AttackAttackPerc.AccessibleDescription = "255"
        Me.AttackAttackPerc.Location = New System.Drawing.Point(248, 125)
        Me.AttackAttackPerc.MaxLength = 3
        Me.AttackAttackPerc.Name = "AttackAttackPerc"
        Me.AttackAttackPerc.Size = New System.Drawing.Size(30, 20)
        Me.AttackAttackPerc.TabIndex = 62
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(155, 128)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(52, 13)
        Me.Label20.TabIndex = 61
        Me.Label20.Text = "Attack %:"
        '
        'AttackImpactAnim
        '
        Me.AttackImpactAnim.BackColor = System.Drawing.SystemColors.Info
        Me.AttackImpactAnim.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AttackImpactAnim.Location = New System.Drawing.Point(248, 150)
        Me.AttackImpactAnim.MaxLength = 2
        Me.AttackImpactAnim.Name = "AttackImpactAnim"
        Me.AttackImpactAnim.Size = New System.Drawing.Size(40, 20)
        Me.AttackImpactAnim.TabIndex = 59
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(155, 153)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(91, 13)
        Me.Label19.TabIndex = 60
        Me.Label19.Text = "Impact Animation:"
        '
        'AttackTargetAnim
        '
        Me.AttackTargetAnim.BackColor = System.Drawing.SystemColors.Info
        Me.AttackTargetAnim.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AttackTargetAnim.Location = New System.Drawing.Point(248, 175)
        Me.AttackTargetAnim.MaxLength = 4
        Me.AttackTargetAnim.Name = "AttackTargetAnim"
        Me.AttackTargetAnim.Size = New System.Drawing.Size(40, 20)
        Me.AttackTargetAnim.TabIndex = 57
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(155, 178)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(90, 13)
        Me.Label18.TabIndex = 58
        Me.Label18.Text = "Target Animation:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(155, 202)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(70, 13)
        Me.Label17.TabIndex = 56
        Me.Label17.Text = "Animation ID:"
        '
        'AttackAnimID
        '
        Me.AttackAnimID.BackColor = System.Drawing.SystemColors.Info
        Me.AttackAnimID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AttackAnimID.Location = New System.Drawing.Point(248, 199)
        Me.AttackAnimID.MaxLength = 2
        Me.AttackAnimID.Name = "AttackAnimID"
        Me.AttackAnimID.Size = New System.Drawing.Size(40, 20)
        Me.AttackAnimID.TabIndex = 55
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(155, 226)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(76, 13)
        Me.Label16.TabIndex = 54
        Me.Label16.Text = "Impact Sound:"
        '
        'AttackImpactSound
        '
        Me.AttackImpactSound.BackColor = System.Drawing.SystemColors.Info
        Me.AttackImpactSound.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AttackImpactSound.Location = New System.Drawing.Point(248, 223)
        Me.AttackImpactSound.MaxLength = 4
        Me.AttackImpactSound.Name = "AttackImpactSound"
        Me.AttackImpactSound.Size = New System.Drawing.Size(40, 20)
        Me.AttackImpactSound.TabIndex = 53
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(155, 250)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(84, 13)
        Me.Label15.TabIndex = 52
        Me.Label15.Text = "Attack Strength:"
        '
        'AttackStrength
        '
        Me.AttackStrength.AccessibleDescription = "255"
        Me.AttackStrength.Location = New System.Drawing.Point(248, 247)
        Me.AttackStrength.MaxLength = 3
        Me.AttackStrength.Name = "AttackStrength"
        Me.AttackStrength.Size = New System.Drawing.Size(30, 20)
        Me.AttackStrength.TabIndex = 51
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(155, 276)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(84, 13)
        Me.Label14.TabIndex = 50
        Me.Label14.Text = "Attack Damage:"
        '
        'AttackDamage
        '
        Me.AttackDamage.AccessibleDescription = "14"
        Me.AttackDamage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AttackDamage.FormattingEnabled = True
        Me.AttackDamage.Location = New System.Drawing.Point(248, 272)
        Me.AttackDamage.Name = "AttackDamage"
        Me.AttackDamage.Size = New System.Drawing.Size(294, 21)
        Me.AttackDamage.TabIndex = 49
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(544, 250)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(81, 13)
        Me.Label13.TabIndex = 48
        Me.Label13.Text = "Camera (Single)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(544, 276)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 13)
        Me.Label12.TabIndex = 47
        Me.Label12.Text = "Camera (Multiple)"
        '
        'AttackCameraSing
        '
        Me.AttackCameraSing.BackColor = System.Drawing.SystemColors.Info
        Me.AttackCameraSing.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AttackCameraSing.Location = New System.Drawing.Point(638, 247)
        Me.AttackCameraSing.MaxLength = 4
        Me.AttackCameraSing.Name = "AttackCameraSing"
        Me.AttackCameraSing.Size = New System.Drawing.Size(52, 20)
        Me.AttackCameraSing.TabIndex = 46
        '
        'AttackCameraMult
        '
        Me.AttackCameraMult.BackColor = System.Drawing.SystemColors.Info
        Me.AttackCameraMult.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.AttackCameraMult.Location = New System.Drawing.Point(638, 273)
        Me.AttackCameraMult.MaxLength = 4
        Me.AttackCameraMult.Name = "AttackCameraMult"
        Me.AttackCameraMult.Size = New System.Drawing.Size(52, 20)
        Me.AttackCameraMult.TabIndex = 45
        '
        'AttackStatusGroup
        '
        Me.AttackStatusGroup.Controls.Add(Me.Label22)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusCure)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusToggle)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusImprisoned)
        Me.AttackStatusGroup.Controls.Add(Me.Label21)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusChance)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusLuckyGirl)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusResist)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusDeathForce)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusDualDrain)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusDarkness)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusParalysis)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusPeerless)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusBerserk)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusManip)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusDSentence)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusShield)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusDual)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusReflect)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusMBarrier)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusBarrier)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusRegen)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusPetrify)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusSlowNumb)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusMini)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusFrog)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusStop)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusSlow)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusHaste)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusSilence)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusConfusion)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusFury)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusSadness)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusPoison)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusSleep)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusNearDeath)
        Me.AttackStatusGroup.Controls.Add(Me.AttackStatusDeath)
        Me.AttackStatusGroup.Location = New System.Drawing.Point(356, 78)
        Me.AttackStatusGroup.Name = "AttackStatusGroup"
        Me.AttackStatusGroup.Size = New System.Drawing.Size(334, 165)
        Me.AttackStatusGroup.TabIndex = 44
        Me.AttackStatusGroup.TabStop = False
        Me.AttackStatusGroup.Text = "Attack Status"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(277, 143)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(27, 13)
        Me.Label22.TabIndex = 34
        Me.Label22.Text = "/ 63"
        '
        'AttackStatusCure
        '
        Me.AttackStatusCure.AutoSize = True
        Me.AttackStatusCure.Location = New System.Drawing.Point(96, 142)
        Me.AttackStatusCure.Name = "AttackStatusCure"
        Me.AttackStatusCure.Size = New System.Drawing.Size(99, 17)
        Me.AttackStatusCure.TabIndex = 33
        Me.AttackStatusCure.Text = "Remove Status"
        Me.AttackStatusCure.UseVisualStyleBackColor = True
        '
        'AttackStatusToggle
        '
        Me.AttackStatusToggle.AutoSize = True
        Me.AttackStatusToggle.Location = New System.Drawing.Point(6, 142)
        Me.AttackStatusToggle.Name = "AttackStatusToggle"
        Me.AttackStatusToggle.Size = New System.Drawing.Size(90, 17)
        Me.AttackStatusToggle.TabIndex = 32
        Me.AttackStatusToggle.Text = "Toggle status"
        Me.AttackStatusToggle.UseVisualStyleBackColor = True
        '
        'AttackStatusImprisoned
        '
        Me.AttackStatusImprisoned.AccessibleDescription = "31"
        Me.AttackStatusImprisoned.AutoSize = True
        Me.AttackStatusImprisoned.Location = New System.Drawing.Point(249, 120)
        Me.AttackStatusImprisoned.Name = "AttackStatusImprisoned"
        Me.AttackStatusImprisoned.Size = New System.Drawing.Size(77, 17)
        Me.AttackStatusImprisoned.TabIndex = 31
        Me.AttackStatusImprisoned.Text = "Imprisoned"
        Me.AttackStatusImprisoned.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(199, 144)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(47, 13)
        Me.Label21.TabIndex = 28
        Me.Label21.Text = "Chance:"
        '
        'AttackStatusChance
        '
        Me.AttackStatusChance.AccessibleDescription = "63"
        Me.AttackStatusChance.Location = New System.Drawing.Point(248, 140)
        Me.AttackStatusChance.MaxLength = 2
        Me.AttackStatusChance.Name = "AttackStatusChance"
        Me.AttackStatusChance.Size = New System.Drawing.Size(25, 20)
        Me.AttackStatusChance.TabIndex = 30
        '
        'AttackStatusLuckyGirl
        '
        Me.AttackStatusLuckyGirl.AccessibleDescription = "30"
        Me.AttackStatusLuckyGirl.AutoSize = True
        Me.AttackStatusLuckyGirl.Location = New System.Drawing.Point(249, 105)
        Me.AttackStatusLuckyGirl.Name = "AttackStatusLuckyGirl"
        Me.AttackStatusLuckyGirl.Size = New System.Drawing.Size(83, 17)
        Me.AttackStatusLuckyGirl.TabIndex = 30
        Me.AttackStatusLuckyGirl.Text = """Lucky Girl"""
        Me.AttackStatusLuckyGirl.UseVisualStyleBackColor = True
        '
        'AttackStatusResist
        '
        Me.AttackStatusResist.AccessibleDescription = "29"
        Me.AttackStatusResist.AutoSize = True
        Me.AttackStatusResist.Location = New System.Drawing.Point(249, 90)
        Me.AttackStatusResist.Name = "AttackStatusResist"
        Me.AttackStatusResist.Size = New System.Drawing.Size(55, 17)
        Me.AttackStatusResist.TabIndex = 29
        Me.AttackStatusResist.Text = "Resist"
        Me.AttackStatusResist.UseVisualStyleBackColor = True
        '
        'AttackStatusDeathForce
        '
        Me.AttackStatusDeathForce.AccessibleDescription = "28"
        Me.AttackStatusDeathForce.AutoSize = True
        Me.AttackStatusDeathForce.Location = New System.Drawing.Point(249, 75)
        Me.AttackStatusDeathForce.Name = "AttackStatusDeathForce"
        Me.AttackStatusDeathForce.Size = New System.Drawing.Size(82, 17)
        Me.AttackStatusDeathForce.TabIndex = 28
        Me.AttackStatusDeathForce.Text = "DeathForce"
        Me.AttackStatusDeathForce.UseVisualStyleBackColor = True
        '
        'AttackStatusDualDrain
        '
        Me.AttackStatusDualDrain.AccessibleDescription = "27"
        Me.AttackStatusDualDrain.AutoSize = True
        Me.AttackStatusDualDrain.Location = New System.Drawing.Point(249, 60)
        Me.AttackStatusDualDrain.Name = "AttackStatusDualDrain"
        Me.AttackStatusDualDrain.Size = New System.Drawing.Size(76, 17)
        Me.AttackStatusDualDrain.TabIndex = 27
        Me.AttackStatusDualDrain.Text = "Dual Drain"
        Me.AttackStatusDualDrain.UseVisualStyleBackColor = True
        '
        'AttackStatusDarkness
        '
        Me.AttackStatusDarkness.AccessibleDescription = "26"
        Me.AttackStatusDarkness.AutoSize = True
        Me.AttackStatusDarkness.Location = New System.Drawing.Point(249, 45)
        Me.AttackStatusDarkness.Name = "AttackStatusDarkness"
        Me.AttackStatusDarkness.Size = New System.Drawing.Size(71, 17)
        Me.AttackStatusDarkness.TabIndex = 26
        Me.AttackStatusDarkness.Text = "Darkness"
        Me.AttackStatusDarkness.UseVisualStyleBackColor = True
        '
        'AttackStatusParalysis
        '
        Me.AttackStatusParalysis.AccessibleDescription = "25"
        Me.AttackStatusParalysis.AutoSize = True
        Me.AttackStatusParalysis.Location = New System.Drawing.Point(249, 30)
        Me.AttackStatusParalysis.Name = "AttackStatusParalysis"
        Me.AttackStatusParalysis.Size = New System.Drawing.Size(67, 17)
        Me.AttackStatusParalysis.TabIndex = 25
        Me.AttackStatusParalysis.Text = "Paralysis"
        Me.AttackStatusParalysis.UseVisualStyleBackColor = True
        '
        'AttackStatusPeerless
        '
        Me.AttackStatusPeerless.AccessibleDescription = "24"
        Me.AttackStatusPeerless.AutoSize = True
        Me.AttackStatusPeerless.Location = New System.Drawing.Point(249, 15)
        Me.AttackStatusPeerless.Name = "AttackStatusPeerless"
        Me.AttackStatusPeerless.Size = New System.Drawing.Size(66, 17)
        Me.AttackStatusPeerless.TabIndex = 24
        Me.AttackStatusPeerless.Text = "Peerless"
        Me.AttackStatusPeerless.UseVisualStyleBackColor = True
        '
        'AttackStatusBerserk
        '
        Me.AttackStatusBerserk.AccessibleDescription = "23"
        Me.AttackStatusBerserk.AutoSize = True
        Me.AttackStatusBerserk.Location = New System.Drawing.Point(163, 120)
        Me.AttackStatusBerserk.Name = "AttackStatusBerserk"
        Me.AttackStatusBerserk.Size = New System.Drawing.Size(62, 17)
        Me.AttackStatusBerserk.TabIndex = 23
        Me.AttackStatusBerserk.Text = "Berserk"
        Me.AttackStatusBerserk.UseVisualStyleBackColor = True
        '
        'AttackStatusManip
        '
        Me.AttackStatusManip.AccessibleDescription = "22"
        Me.AttackStatusManip.AutoSize = True
        Me.AttackStatusManip.Location = New System.Drawing.Point(163, 105)
        Me.AttackStatusManip.Name = "AttackStatusManip"
        Me.AttackStatusManip.Size = New System.Drawing.Size(55, 17)
        Me.AttackStatusManip.TabIndex = 22
        Me.AttackStatusManip.Text = "Manip"
        Me.AttackStatusManip.UseVisualStyleBackColor = True
        '
        'AttackStatusDSentence
        '
        Me.AttackStatusDSentence.AccessibleDescription = "21"
        Me.AttackStatusDSentence.AutoSize = True
        Me.AttackStatusDSentence.Location = New System.Drawing.Point(163, 90)
        Me.AttackStatusDSentence.Name = "AttackStatusDSentence"
        Me.AttackStatusDSentence.Size = New System.Drawing.Size(83, 17)
        Me.AttackStatusDSentence.TabIndex = 21
        Me.AttackStatusDSentence.Text = "D.Sentence"
        Me.AttackStatusDSentence.UseVisualStyleBackColor = True
        '
        'AttackStatusShield
        '
        Me.AttackStatusShield.AccessibleDescription = "20"
        Me.AttackStatusShield.AutoSize = True
        Me.AttackStatusShield.Location = New System.Drawing.Point(163, 75)
        Me.AttackStatusShield.Name = "AttackStatusShield"
        Me.AttackStatusShield.Size = New System.Drawing.Size(55, 17)
        Me.AttackStatusShield.TabIndex = 20
        Me.AttackStatusShield.Text = "Shield"
        Me.AttackStatusShield.UseVisualStyleBackColor = True
        '
        'AttackStatusDual
        '
        Me.AttackStatusDual.AccessibleDescription = "19"
        Me.AttackStatusDual.AutoSize = True
        Me.AttackStatusDual.Location = New System.Drawing.Point(163, 60)
        Me.AttackStatusDual.Name = "AttackStatusDual"
        Me.AttackStatusDual.Size = New System.Drawing.Size(48, 17)
        Me.AttackStatusDual.TabIndex = 19
        Me.AttackStatusDual.Text = "Dual"
        Me.AttackStatusDual.UseVisualStyleBackColor = True
        '
        'AttackStatusReflect
        '
        Me.AttackStatusReflect.AccessibleDescription = "18"
        Me.AttackStatusReflect.AutoSize = True
        Me.AttackStatusReflect.Location = New System.Drawing.Point(163, 45)
        Me.AttackStatusReflect.Name = "AttackStatusReflect"
        Me.AttackStatusReflect.Size = New System.Drawing.Size(60, 17)
        Me.AttackStatusReflect.TabIndex = 18
        Me.AttackStatusReflect.Text = "Reflect"
        Me.AttackStatusReflect.UseVisualStyleBackColor = True
        '
        'AttackStatusMBarrier
        '
        Me.AttackStatusMBarrier.AccessibleDescription = "17"
        Me.AttackStatusMBarrier.AutoSize = True
        Me.AttackStatusMBarrier.Location = New System.Drawing.Point(163, 30)
        Me.AttackStatusMBarrier.Name = "AttackStatusMBarrier"
        Me.AttackStatusMBarrier.Size = New System.Drawing.Size(65, 17)
        Me.AttackStatusMBarrier.TabIndex = 17
        Me.AttackStatusMBarrier.Text = "MBarrier"
        Me.AttackStatusMBarrier.UseVisualStyleBackColor = True
        '
        'AttackStatusBarrier
        '
        Me.AttackStatusBarrier.AccessibleDescription = "16"
        Me.AttackStatusBarrier.AutoSize = True
        Me.AttackStatusBarrier.Location = New System.Drawing.Point(163, 15)
        Me.AttackStatusBarrier.Name = "AttackStatusBarrier"
        Me.AttackStatusBarrier.Size = New System.Drawing.Size(56, 17)
        Me.AttackStatusBarrier.TabIndex = 16
        Me.AttackStatusBarrier.Text = "Barrier"
        Me.AttackStatusBarrier.UseVisualStyleBackColor = True
        '
        'AttackStatusRegen
        '
        Me.AttackStatusRegen.AccessibleDescription = "15"
        Me.AttackStatusRegen.AutoSize = True
        Me.AttackStatusRegen.Location = New System.Drawing.Point(86, 120)
        Me.AttackStatusRegen.Name = "AttackStatusRegen"
        Me.AttackStatusRegen.Size = New System.Drawing.Size(58, 17)
        Me.AttackStatusRegen.TabIndex = 15
        Me.AttackStatusRegen.Text = "Regen"
        Me.AttackStatusRegen.UseVisualStyleBackColor = True
        '
        'AttackStatusPetrify
        '
        Me.AttackStatusPetrify.AccessibleDescription = "14"
        Me.AttackStatusPetrify.AutoSize = True
        Me.AttackStatusPetrify.Location = New System.Drawing.Point(86, 105)
        Me.AttackStatusPetrify.Name = "AttackStatusPetrify"
        Me.AttackStatusPetrify.Size = New System.Drawing.Size(55, 17)
        Me.AttackStatusPetrify.TabIndex = 14
        Me.AttackStatusPetrify.Text = "Petrify"
        Me.AttackStatusPetrify.UseVisualStyleBackColor = True
        '
        'AttackStatusSlowNumb
        '
        Me.AttackStatusSlowNumb.AccessibleDescription = "13"
        Me.AttackStatusSlowNumb.AutoSize = True
        Me.AttackStatusSlowNumb.Location = New System.Drawing.Point(86, 90)
        Me.AttackStatusSlowNumb.Name = "AttackStatusSlowNumb"
        Me.AttackStatusSlowNumb.Size = New System.Drawing.Size(80, 17)
        Me.AttackStatusSlowNumb.TabIndex = 13
        Me.AttackStatusSlowNumb.Text = "Slow-Numb"
        Me.AttackStatusSlowNumb.UseVisualStyleBackColor = True
        '
        'AttackStatusMini
        '
        Me.AttackStatusMini.AccessibleDescription = "12"
        Me.AttackStatusMini.AutoSize = True
        Me.AttackStatusMini.Location = New System.Drawing.Point(86, 75)
        Me.AttackStatusMini.Name = "AttackStatusMini"
        Me.AttackStatusMini.Size = New System.Drawing.Size(45, 17)
        Me.AttackStatusMini.TabIndex = 12
        Me.AttackStatusMini.Text = "Mini"
        Me.AttackStatusMini.UseVisualStyleBackColor = True
        '
        'AttackStatusFrog
        '
        Me.AttackStatusFrog.AccessibleDescription = "11"
        Me.AttackStatusFrog.AutoSize = True
        Me.AttackStatusFrog.Location = New System.Drawing.Point(86, 60)
        Me.AttackStatusFrog.Name = "AttackStatusFrog"
        Me.AttackStatusFrog.Size = New System.Drawing.Size(47, 17)
        Me.AttackStatusFrog.TabIndex = 11
        Me.AttackStatusFrog.Text = "Frog"
        Me.AttackStatusFrog.UseVisualStyleBackColor = True
        '
        'AttackStatusStop
        '
        Me.AttackStatusStop.AccessibleDescription = "10"
        Me.AttackStatusStop.AutoSize = True
        Me.AttackStatusStop.Location = New System.Drawing.Point(86, 45)
        Me.AttackStatusStop.Name = "AttackStatusStop"
        Me.AttackStatusStop.Size = New System.Drawing.Size(48, 17)
        Me.AttackStatusStop.TabIndex = 10
        Me.AttackStatusStop.Text = "Stop"
        Me.AttackStatusStop.UseVisualStyleBackColor = True
        '
        'AttackStatusSlow
        '
        Me.AttackStatusSlow.AccessibleDescription = "9"
        Me.AttackStatusSlow.AutoSize = True
        Me.AttackStatusSlow.Location = New System.Drawing.Point(86, 30)
        Me.AttackStatusSlow.Name = "AttackStatusSlow"
        Me.AttackStatusSlow.Size = New System.Drawing.Size(49, 17)
        Me.AttackStatusSlow.TabIndex = 9
        Me.AttackStatusSlow.Text = "Slow"
        Me.AttackStatusSlow.UseVisualStyleBackColor = True
        '
        'AttackStatusHaste
        '
        Me.AttackStatusHaste.AccessibleDescription = "8"
        Me.AttackStatusHaste.AutoSize = True
        Me.AttackStatusHaste.Location = New System.Drawing.Point(86, 15)
        Me.AttackStatusHaste.Name = "AttackStatusHaste"
        Me.AttackStatusHaste.Size = New System.Drawing.Size(54, 17)
        Me.AttackStatusHaste.TabIndex = 8
        Me.AttackStatusHaste.Text = "Haste"
        Me.AttackStatusHaste.UseVisualStyleBackColor = True
        '
        'AttackStatusSilence
        '
        Me.AttackStatusSilence.AccessibleDescription = "7"
        Me.AttackStatusSilence.AutoSize = True
        Me.AttackStatusSilence.Location = New System.Drawing.Point(6, 120)
        Me.AttackStatusSilence.Name = "AttackStatusSilence"
        Me.AttackStatusSilence.Size = New System.Drawing.Size(61, 17)
        Me.AttackStatusSilence.TabIndex = 7
        Me.AttackStatusSilence.Text = "Silence"
        Me.AttackStatusSilence.UseVisualStyleBackColor = True
        '
        'AttackStatusConfusion
        '
        Me.AttackStatusConfusion.AccessibleDescription = "6"
        Me.AttackStatusConfusion.AutoSize = True
        Me.AttackStatusConfusion.Location = New System.Drawing.Point(6, 105)
        Me.AttackStatusConfusion.Name = "AttackStatusConfusion"
        Me.AttackStatusConfusion.Size = New System.Drawing.Size(73, 17)
        Me.AttackStatusConfusion.TabIndex = 6
        Me.AttackStatusConfusion.Text = "Confusion"
        Me.AttackStatusConfusion.UseVisualStyleBackColor = True
        '
        'AttackStatusFury
        '
        Me.AttackStatusFury.AccessibleDescription = "5"
        Me.AttackStatusFury.AutoSize = True
        Me.AttackStatusFury.Location = New System.Drawing.Point(6, 90)
        Me.AttackStatusFury.Name = "AttackStatusFury"
        Me.AttackStatusFury.Size = New System.Drawing.Size(46, 17)
        Me.AttackStatusFury.TabIndex = 5
        Me.AttackStatusFury.Text = "Fury"
        Me.AttackStatusFury.UseVisualStyleBackColor = True
        '
        'AttackStatusSadness
        '
        Me.AttackStatusSadness.AccessibleDescription = "4"
        Me.AttackStatusSadness.AutoSize = True
        Me.AttackStatusSadness.Location = New System.Drawing.Point(6, 75)
        Me.AttackStatusSadness.Name = "AttackStatusSadness"
        Me.AttackStatusSadness.Size = New System.Drawing.Size(67, 17)
        Me.AttackStatusSadness.TabIndex = 4
        Me.AttackStatusSadness.Text = "Sadness"
        Me.AttackStatusSadness.UseVisualStyleBackColor = True
        '
        'AttackStatusPoison
        '
        Me.AttackStatusPoison.AccessibleDescription = "3"
        Me.AttackStatusPoison.AutoSize = True
        Me.AttackStatusPoison.Location = New System.Drawing.Point(6, 60)
        Me.AttackStatusPoison.Name = "AttackStatusPoison"
        Me.AttackStatusPoison.Size = New System.Drawing.Size(58, 17)
        Me.AttackStatusPoison.TabIndex = 3
        Me.AttackStatusPoison.Text = "Poison"
        Me.AttackStatusPoison.UseVisualStyleBackColor = True
        '
        'AttackStatusSleep
        '
        Me.AttackStatusSleep.AccessibleDescription = "2"
        Me.AttackStatusSleep.AutoSize = True
        Me.AttackStatusSleep.Location = New System.Drawing.Point(6, 45)
        Me.AttackStatusSleep.Name = "AttackStatusSleep"
        Me.AttackStatusSleep.Size = New System.Drawing.Size(53, 17)
        Me.AttackStatusSleep.TabIndex = 2
        Me.AttackStatusSleep.Text = "Sleep"
        Me.AttackStatusSleep.UseVisualStyleBackColor = True
        '
        'AttackStatusNearDeath
        '
        Me.AttackStatusNearDeath.AccessibleDescription = "1"
        Me.AttackStatusNearDeath.AutoSize = True
        Me.AttackStatusNearDeath.Location = New System.Drawing.Point(6, 30)
        Me.AttackStatusNearDeath.Name = "AttackStatusNearDeath"
        Me.AttackStatusNearDeath.Size = New System.Drawing.Size(81, 17)
        Me.AttackStatusNearDeath.TabIndex = 1
        Me.AttackStatusNearDeath.Text = "Near-Death"
        Me.AttackStatusNearDeath.UseVisualStyleBackColor = True
        '
        'AttackStatusDeath
        '
        Me.AttackStatusDeath.AccessibleDescription = "0"
        Me.AttackStatusDeath.AutoSize = True
        Me.AttackStatusDeath.Location = New System.Drawing.Point(6, 15)
        Me.AttackStatusDeath.Name = "AttackStatusDeath"
        Me.AttackStatusDeath.Size = New System.Drawing.Size(55, 17)
        Me.AttackStatusDeath.TabIndex = 0
        Me.AttackStatusDeath.Text = "Death"
        Me.AttackStatusDeath.UseVisualStyleBackColor = True
        '
        'AttackElementGroup
        '
        Me.AttackElementGroup.Controls.Add(Me.AttackElemHidden)
        Me.AttackElementGroup.Controls.Add(Me.AttackElemShout)
        Me.AttackElementGroup.Controls.Add(Me.AttackElemPunch)
        Me.AttackElementGroup.Controls.Add(Me.AttackElemShoot)
        Me.AttackElementGroup.Controls.Add(Me.AttackElemHit)
        Me.AttackElementGroup.Controls.Add(Me.AttackElemCut)
        Me.AttackElementGroup.Controls.Add(Me.AttackElemHealth)
        Me.AttackElementGroup.Controls.Add(Me.AttackElemHoly)
        Me.AttackElementGroup.Controls.Add(Me.AttackElemWind)
        Me.AttackElementGroup.Controls.Add(Me.AttackElemWater)
        Me.AttackElementGroup.Controls.Add(Me.AttackElemGravity)
        Me.AttackElementGroup.Controls.Add(Me.AttackElemPoison)
        Me.AttackElementGroup.Controls.Add(Me.AttackElemEarth)
        Me.AttackElementGroup.Controls.Add(Me.AttackElemBolt)
        Me.AttackElementGroup.Controls.Add(Me.AttackElemIce)
        Me.AttackElementGroup.Controls.Add(Me.AttackElemFire)
        Me.AttackElementGroup.Location = New System.Drawing.Point(386, 299)
        Me.AttackElementGroup.Name = "AttackElementGroup"
        Me.AttackElementGroup.Size = New System.Drawing.Size(304, 89)
        Me.AttackElementGroup.TabIndex = 43
        Me.AttackElementGroup.TabStop = False
        Me.AttackElementGroup.Text = "Attack Element"
        '
        'AttackElemHidden
        '
        Me.AttackElemHidden.AccessibleDescription = "15"
        Me.AttackElemHidden.AutoSize = True
        Me.AttackElemHidden.Location = New System.Drawing.Point(173, 65)
        Me.AttackElemHidden.Name = "AttackElemHidden"
        Me.AttackElemHidden.Size = New System.Drawing.Size(70, 17)
        Me.AttackElemHidden.TabIndex = 15
        Me.AttackElemHidden.Text = """Hidden"""
        Me.AttackElemHidden.UseVisualStyleBackColor = True
        '
        'AttackElemShout
        '
        Me.AttackElemShout.AccessibleDescription = "14"
        Me.AttackElemShout.AutoSize = True
        Me.AttackElemShout.Location = New System.Drawing.Point(173, 49)
        Me.AttackElemShout.Name = "AttackElemShout"
        Me.AttackElemShout.Size = New System.Drawing.Size(54, 17)
        Me.AttackElemShout.TabIndex = 14
        Me.AttackElemShout.Text = "Shout"
        Me.AttackElemShout.UseVisualStyleBackColor = True
        '
        'AttackElemPunch
        '
        Me.AttackElemPunch.AccessibleDescription = "12"
        Me.AttackElemPunch.AutoSize = True
        Me.AttackElemPunch.Location = New System.Drawing.Point(173, 17)
        Me.AttackElemPunch.Name = "AttackElemPunch"
        Me.AttackElemPunch.Size = New System.Drawing.Size(57, 17)
        Me.AttackElemPunch.TabIndex = 13
        Me.AttackElemPunch.Text = "Punch"
        Me.AttackElemPunch.UseVisualStyleBackColor = True
        '
        'AttackElemShoot
        '
        Me.AttackElemShoot.AccessibleDescription = "13"
        Me.AttackElemShoot.AutoSize = True
        Me.AttackElemShoot.Location = New System.Drawing.Point(173, 33)
        Me.AttackElemShoot.Name = "AttackElemShoot"
        Me.AttackElemShoot.Size = New System.Drawing.Size(54, 17)
        Me.AttackElemShoot.TabIndex = 12
        Me.AttackElemShoot.Text = "Shoot"
        Me.AttackElemShoot.UseVisualStyleBackColor = True
        '
        'AttackElemHit
        '
        Me.AttackElemHit.AccessibleDescription = "11"
        Me.AttackElemHit.AutoSize = True
        Me.AttackElemHit.Location = New System.Drawing.Point(117, 66)
        Me.AttackElemHit.Name = "AttackElemHit"
        Me.AttackElemHit.Size = New System.Drawing.Size(39, 17)
        Me.AttackElemHit.TabIndex = 11
        Me.AttackElemHit.Text = "Hit"
        Me.AttackElemHit.UseVisualStyleBackColor = True
        '
        'AttackElemCut
        '
        Me.AttackElemCut.AccessibleDescription = "10"
        Me.AttackElemCut.AutoSize = True
        Me.AttackElemCut.Location = New System.Drawing.Point(117, 49)
        Me.AttackElemCut.Name = "AttackElemCut"
        Me.AttackElemCut.Size = New System.Drawing.Size(42, 17)
        Me.AttackElemCut.TabIndex = 10
        Me.AttackElemCut.Text = "Cut"
        Me.AttackElemCut.UseVisualStyleBackColor = True
        '
        'AttackElemHealth
        '
        Me.AttackElemHealth.AccessibleDescription = "9"
        Me.AttackElemHealth.AutoSize = True
        Me.AttackElemHealth.Location = New System.Drawing.Point(117, 33)
        Me.AttackElemHealth.Name = "AttackElemHealth"
        Me.AttackElemHealth.Size = New System.Drawing.Size(57, 17)
        Me.AttackElemHealth.TabIndex = 9
        Me.AttackElemHealth.Text = "Health"
        Me.AttackElemHealth.UseVisualStyleBackColor = True
        '
        'AttackElemHoly
        '
        Me.AttackElemHoly.AccessibleDescription = "8"
        Me.AttackElemHoly.AutoSize = True
        Me.AttackElemHoly.Location = New System.Drawing.Point(117, 17)
        Me.AttackElemHoly.Name = "AttackElemHoly"
        Me.AttackElemHoly.Size = New System.Drawing.Size(47, 17)
        Me.AttackElemHoly.TabIndex = 8
        Me.AttackElemHoly.Text = "Holy"
        Me.AttackElemHoly.UseVisualStyleBackColor = True
        '
        'AttackElemWind
        '
        Me.AttackElemWind.AccessibleDescription = "7"
        Me.AttackElemWind.AutoSize = True
        Me.AttackElemWind.Location = New System.Drawing.Point(60, 65)
        Me.AttackElemWind.Name = "AttackElemWind"
        Me.AttackElemWind.Size = New System.Drawing.Size(51, 17)
        Me.AttackElemWind.TabIndex = 7
        Me.AttackElemWind.Text = "Wind"
        Me.AttackElemWind.UseVisualStyleBackColor = True
        '
        'AttackElemWater
        '
        Me.AttackElemWater.AccessibleDescription = "6"
        Me.AttackElemWater.AutoSize = True
        Me.AttackElemWater.Location = New System.Drawing.Point(60, 49)
        Me.AttackElemWater.Name = "AttackElemWater"
        Me.AttackElemWater.Size = New System.Drawing.Size(55, 17)
        Me.AttackElemWater.TabIndex = 6
        Me.AttackElemWater.Text = "Water"
        Me.AttackElemWater.UseVisualStyleBackColor = True
        '
        'AttackElemGravity
        '
        Me.AttackElemGravity.AccessibleDescription = "5"
        Me.AttackElemGravity.AutoSize = True
        Me.AttackElemGravity.Location = New System.Drawing.Point(60, 33)
        Me.AttackElemGravity.Name = "AttackElemGravity"
        Me.AttackElemGravity.Size = New System.Drawing.Size(59, 17)
        Me.AttackElemGravity.TabIndex = 5
        Me.AttackElemGravity.Text = "Gravity"
        Me.AttackElemGravity.UseVisualStyleBackColor = True
        '
        'AttackElemPoison
        '
        Me.AttackElemPoison.AccessibleDescription = "4"
        Me.AttackElemPoison.AutoSize = True
        Me.AttackElemPoison.Location = New System.Drawing.Point(60, 17)
        Me.AttackElemPoison.Name = "AttackElemPoison"
        Me.AttackElemPoison.Size = New System.Drawing.Size(58, 17)
        Me.AttackElemPoison.TabIndex = 4
        Me.AttackElemPoison.Text = "Poison"
        Me.AttackElemPoison.UseVisualStyleBackColor = True
        '
        'AttackElemEarth
        '
        Me.AttackElemEarth.AccessibleDescription = "3"
        Me.AttackElemEarth.AutoSize = True
        Me.AttackElemEarth.Location = New System.Drawing.Point(6, 65)
        Me.AttackElemEarth.Name = "AttackElemEarth"
        Me.AttackElemEarth.Size = New System.Drawing.Size(51, 17)
        Me.AttackElemEarth.TabIndex = 3
        Me.AttackElemEarth.Text = "Earth"
        Me.AttackElemEarth.UseVisualStyleBackColor = True
        '
        'AttackElemBolt
        '
        Me.AttackElemBolt.AccessibleDescription = "2"
        Me.AttackElemBolt.AutoSize = True
        Me.AttackElemBolt.Location = New System.Drawing.Point(6, 49)
        Me.AttackElemBolt.Name = "AttackElemBolt"
        Me.AttackElemBolt.Size = New System.Drawing.Size(44, 17)
        Me.AttackElemBolt.TabIndex = 2
        Me.AttackElemBolt.Text = "Bolt"
        Me.AttackElemBolt.UseVisualStyleBackColor = True
        '
        'AttackElemIce
        '
        Me.AttackElemIce.AccessibleDescription = "1"
        Me.AttackElemIce.AutoSize = True
        Me.AttackElemIce.Location = New System.Drawing.Point(6, 33)
        Me.AttackElemIce.Name = "AttackElemIce"
        Me.AttackElemIce.Size = New System.Drawing.Size(41, 17)
        Me.AttackElemIce.TabIndex = 1
        Me.AttackElemIce.Text = "Ice"
        Me.AttackElemIce.UseVisualStyleBackColor = True
        '
        'AttackElemFire
        '
        Me.AttackElemFire.AccessibleDescription = "0"
        Me.AttackElemFire.AutoSize = True
        Me.AttackElemFire.Location = New System.Drawing.Point(6, 17)
        Me.AttackElemFire.Name = "AttackElemFire"
        Me.AttackElemFire.Size = New System.Drawing.Size(43, 17)
        Me.AttackElemFire.TabIndex = 0
        Me.AttackElemFire.Text = "Fire"
        Me.AttackElemFire.UseVisualStyleBackColor = True
        '
        'AttackList
        '
        Me.AttackList.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.AttackList.FormattingEnabled = True
        Me.AttackList.Location = New System.Drawing.Point(19, 77)
        Me.AttackList.Name = "AttackList"
        Me.AttackList.Size = New System.Drawing.Size(121, 420)
        Me.AttackList.TabIndex = 42
        '
        'AttackTargetGroup
        '
        Me.AttackTargetGroup.Controls.Add(Me.AttackTargetRandom)
        Me.AttackTargetGroup.Controls.Add(Me.AttackTargetAllRows)
        Me.AttackTargetGroup.Controls.Add(Me.AttackTargetRange)
        Me.AttackTargetGroup.Controls.Add(Me.AttackTargetOneRow)
        Me.AttackTargetGroup.Controls.Add(Me.AttackTargetToggle)
        Me.AttackTargetGroup.Controls.Add(Me.AttackTargetMultiple)
        Me.AttackTargetGroup.Controls.Add(Me.AttackTargetEnemies)
        Me.AttackTargetGroup.Controls.Add(Me.AttackTargetEnable)
        Me.AttackTargetGroup.Location = New System.Drawing.Point(147, 299)
        Me.AttackTargetGroup.Name = "AttackTargetGroup"
        Me.AttackTargetGroup.Size = New System.Drawing.Size(233, 89)
        Me.AttackTargetGroup.TabIndex = 41
        Me.AttackTargetGroup.TabStop = False
        Me.AttackTargetGroup.Text = "Attack Target"
        '
        'AttackTargetRandom
        '
        Me.AttackTargetRandom.AccessibleDescription = "7"
        Me.AttackTargetRandom.AutoSize = True
        Me.AttackTargetRandom.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.AttackTargetRandom.Location = New System.Drawing.Point(128, 65)
        Me.AttackTargetRandom.Margin = New System.Windows.Forms.Padding(1)
        Me.AttackTargetRandom.Name = "AttackTargetRandom"
        Me.AttackTargetRandom.Size = New System.Drawing.Size(66, 17)
        Me.AttackTargetRandom.TabIndex = 7
        Me.AttackTargetRandom.Text = "Random"
        Me.AttackTargetRandom.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.AttackTargetRandom.UseVisualStyleBackColor = True
        '
        'AttackTargetAllRows
        '
        Me.AttackTargetAllRows.AccessibleDescription = "6"
        Me.AttackTargetAllRows.AutoSize = True
        Me.AttackTargetAllRows.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.AttackTargetAllRows.Location = New System.Drawing.Point(128, 49)
        Me.AttackTargetAllRows.Margin = New System.Windows.Forms.Padding(1)
        Me.AttackTargetAllRows.Name = "AttackTargetAllRows"
        Me.AttackTargetAllRows.Size = New System.Drawing.Size(67, 17)
        Me.AttackTargetAllRows.TabIndex = 6
        Me.AttackTargetAllRows.Text = "All Rows"
        Me.AttackTargetAllRows.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.AttackTargetAllRows.UseVisualStyleBackColor = True
        '
        'AttackTargetRange
        '
        Me.AttackTargetRange.AccessibleDescription = "5"
        Me.AttackTargetRange.AutoSize = True
        Me.AttackTargetRange.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.AttackTargetRange.Location = New System.Drawing.Point(128, 33)
        Me.AttackTargetRange.Margin = New System.Windows.Forms.Padding(1)
        Me.AttackTargetRange.Name = "AttackTargetRange"
        Me.AttackTargetRange.Size = New System.Drawing.Size(86, 17)
        Me.AttackTargetRange.TabIndex = 5
        Me.AttackTargetRange.Text = "Short Range"
        Me.AttackTargetRange.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.AttackTargetRange.UseVisualStyleBackColor = True
        '
        'AttackTargetOneRow
        '
        Me.AttackTargetOneRow.AccessibleDescription = "4"
        Me.AttackTargetOneRow.AutoSize = True
        Me.AttackTargetOneRow.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.AttackTargetOneRow.Location = New System.Drawing.Point(128, 17)
        Me.AttackTargetOneRow.Margin = New System.Windows.Forms.Padding(1)
        Me.AttackTargetOneRow.Name = "AttackTargetOneRow"
        Me.AttackTargetOneRow.Size = New System.Drawing.Size(95, 17)
        Me.AttackTargetOneRow.TabIndex = 4
        Me.AttackTargetOneRow.Text = "One Row Only"
        Me.AttackTargetOneRow.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.AttackTargetOneRow.UseVisualStyleBackColor = True
        '
        'AttackTargetToggle
        '
        Me.AttackTargetToggle.AccessibleDescription = "3"
        Me.AttackTargetToggle.AutoSize = True
        Me.AttackTargetToggle.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.AttackTargetToggle.Location = New System.Drawing.Point(8, 65)
        Me.AttackTargetToggle.Margin = New System.Windows.Forms.Padding(1)
        Me.AttackTargetToggle.Name = "AttackTargetToggle"
        Me.AttackTargetToggle.Size = New System.Drawing.Size(98, 17)
        Me.AttackTargetToggle.TabIndex = 3
        Me.AttackTargetToggle.Text = "Toggle Multiple"
        Me.AttackTargetToggle.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.AttackTargetToggle.UseVisualStyleBackColor = True
        '
        'AttackTargetMultiple
        '
        Me.AttackTargetMultiple.AccessibleDescription = "2"
        Me.AttackTargetMultiple.AutoSize = True
        Me.AttackTargetMultiple.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.AttackTargetMultiple.Location = New System.Drawing.Point(8, 49)
        Me.AttackTargetMultiple.Margin = New System.Windows.Forms.Padding(1)
        Me.AttackTargetMultiple.Name = "AttackTargetMultiple"
        Me.AttackTargetMultiple.Size = New System.Drawing.Size(101, 17)
        Me.AttackTargetMultiple.TabIndex = 2
        Me.AttackTargetMultiple.Text = "Start as Multiple"
        Me.AttackTargetMultiple.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.AttackTargetMultiple.UseVisualStyleBackColor = True
        '
        'AttackTargetEnemies
        '
        Me.AttackTargetEnemies.AccessibleDescription = "1"
        Me.AttackTargetEnemies.AutoSize = True
        Me.AttackTargetEnemies.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.AttackTargetEnemies.Location = New System.Drawing.Point(8, 33)
        Me.AttackTargetEnemies.Margin = New System.Windows.Forms.Padding(1)
        Me.AttackTargetEnemies.Name = "AttackTargetEnemies"
        Me.AttackTargetEnemies.Size = New System.Drawing.Size(106, 17)
        Me.AttackTargetEnemies.TabIndex = 1
        Me.AttackTargetEnemies.Text = "Start on Enemies"
        Me.AttackTargetEnemies.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.AttackTargetEnemies.UseVisualStyleBackColor = True
        '
        'AttackTargetEnable
        '
        Me.AttackTargetEnable.AccessibleDescription = "0"
        Me.AttackTargetEnable.AutoSize = True
        Me.AttackTargetEnable.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.AttackTargetEnable.Location = New System.Drawing.Point(8, 17)
        Me.AttackTargetEnable.Margin = New System.Windows.Forms.Padding(1)
        Me.AttackTargetEnable.Name = "AttackTargetEnable"
        Me.AttackTargetEnable.Size = New System.Drawing.Size(106, 17)
        Me.AttackTargetEnable.TabIndex = 0
        Me.AttackTargetEnable.Text = "Enable Selection"
        Me.AttackTargetEnable.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.AttackTargetEnable.UseVisualStyleBackColor = True
        '
        'SceneName
        '
        Me.SceneName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SceneName.FormattingEnabled = True
        Me.SceneName.Location = New System.Drawing.Point(19, 39)
        Me.SceneName.MaxDropDownItems = 25
        Me.SceneName.Name = "SceneName"
        Me.SceneName.Size = New System.Drawing.Size(548, 21)
        Me.SceneName.TabIndex = 73
        '
        'AttackName
        '
        Me.AttackName.Location = New System.Drawing.Point(19, 522)
        Me.AttackName.MaxLength = 31
        Me.AttackName.Name = "AttackName"
        Me.AttackName.Size = New System.Drawing.Size(231, 20)
        Me.AttackName.TabIndex = 74
        '
        'Changed
        '
        Me.Changed.AutoSize = True
        Me.Changed.Location = New System.Drawing.Point(22, 16)
        Me.Changed.Name = "Changed"
        Me.Changed.Size = New System.Drawing.Size(118, 17)
        Me.Changed.TabIndex = 76
        Me.Changed.Tag = "-1"
        Me.Changed.Text = "Somethingchanged"
        Me.Changed.UseVisualStyleBackColor = True
        Me.Changed.Visible = False
        '
        'EditAI
        '
        Me.EditAI.Location = New System.Drawing.Point(158, 77)
        Me.EditAI.Name = "EditAI"
        Me.EditAI.Size = New System.Drawing.Size(75, 24)
        Me.EditAI.TabIndex = 77
        Me.EditAI.Text = "Edit AI"
        Me.EditAI.UseVisualStyleBackColor = True
        '
        'AttackIndex
        '
        Me.AttackIndex.BackColor = System.Drawing.SystemColors.Info
        Me.AttackIndex.Location = New System.Drawing.Point(304, 77)
        Me.AttackIndex.MaxLength = 4
        Me.AttackIndex.Name = "AttackIndex"
        Me.AttackIndex.Size = New System.Drawing.Size(46, 20)
        Me.AttackIndex.TabIndex = 78
        '
        'Animation
        '
        Me.Animation.Location = New System.Drawing.Point(158, 101)
        Me.Animation.Name = "Animation"
        Me.Animation.Size = New System.Drawing.Size(130, 24)
        Me.Animation.TabIndex = 79
        Me.Animation.Text = "Animations/Formations"
        Me.Animation.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(570, 39)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(120, 21)
        Me.Button2.TabIndex = 80
        Me.Button2.Text = "Search for Enemy"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ClearAll
        '
        Me.ClearAll.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClearAll.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Clear, Me.SetAll})
        Me.ClearAll.Name = "ClearAll"
        Me.ClearAll.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ClearAll.ShowImageMargin = False
        Me.ClearAll.Size = New System.Drawing.Size(89, 48)
        '
        'Clear
        '
        Me.Clear.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Clear.Name = "Clear"
        Me.Clear.Size = New System.Drawing.Size(88, 22)
        Me.Clear.Text = "Clear All"
        '
        'SetAll
        '
        Me.SetAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SetAll.Name = "SetAll"
        Me.SetAll.Size = New System.Drawing.Size(88, 22)
        Me.SetAll.Text = "Set All"
        '
        'CopyAttackMenuStrip
        '
        Me.CopyAttackMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyAttack, Me.PasteAttack, DeleteAttack, Me.SearchIndex, Me.SyncAttacks})
        Me.CopyAttackMenuStrip.Name = "CopyAttackMenuStrip"
        Me.CopyAttackMenuStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.CopyAttackMenuStrip.ShowImageMargin = False
        Me.CopyAttackMenuStrip.Size = New System.Drawing.Size(173, 114)
        '
        'CopyAttack
        '
        Me.CopyAttack.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.CopyAttack.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.CopyAttack.Name = "CopyAttack"
        Me.CopyAttack.Size = New System.Drawing.Size(172, 22)
        Me.CopyAttack.Text = "Copy Attack"
        '
        'PasteAttack
        '
        Me.PasteAttack.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.PasteAttack.Name = "PasteAttack"
        Me.PasteAttack.Size = New System.Drawing.Size(172, 22)
        Me.PasteAttack.Text = "Paste Attack"
        '
        'SearchIndex
        '
        Me.SearchIndex.Name = "SearchIndex"
        Me.SearchIndex.Size = New System.Drawing.Size(172, 22)
        Me.SearchIndex.Text = "Search by Attack Index"
        '
        'SyncAttacks
        '
        Me.SyncAttacks.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.SyncAttacks.Name = "SyncAttacks"
        Me.SyncAttacks.Size = New System.Drawing.Size(172, 22)
        Me.SyncAttacks.Text = "Sync Attack with given ID"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(702, 554)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.AttackIndex)
        Me.Controls.Add(Me.Changed)
        Me.Controls.Add(Me.AttackName)
        Me.Controls.Add(Me.SceneName)
        Me.Controls.Add(Me.Animation)
        Me.Controls.Add(Me.AttackPropertiesGroup)
        Me.Controls.Add(Me.EditAI)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.AttackEffects)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.AttackEffectMod)
        Me.Controls.Add(Me.AttackMPCost)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.AttackRestore)
        Me.Controls.Add(Me.AttackAttackPerc)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.AttackIDLabel)
        Me.Controls.Add(Me.AttackImpactAnim)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.AttackTargetAnim)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.AttackAnimID)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.AttackImpactSound)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.AttackStrength)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.AttackDamage)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.AttackCameraSing)
        Me.Controls.Add(Me.AttackCameraMult)
        Me.Controls.Add(Me.AttackStatusGroup)
        Me.Controls.Add(Me.AttackElementGroup)
        Me.Controls.Add(Me.AttackList)
        Me.Controls.Add(Me.AttackTargetGroup)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.FormLoaded)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.ExitButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QuareLin"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.AttackPropertiesGroup.ResumeLayout(False)
        Me.AttackPropertiesGroup.PerformLayout()
        Me.AttackStatusGroup.ResumeLayout(False)
        Me.AttackStatusGroup.PerformLayout()
        Me.AttackElementGroup.ResumeLayout(False)
        Me.AttackElementGroup.PerformLayout()
        Me.AttackTargetGroup.ResumeLayout(False)
        Me.AttackTargetGroup.PerformLayout()
        Me.ClearAll.ResumeLayout(False)
        Me.CopyAttackMenuStrip.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
