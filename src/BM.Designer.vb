Partial Class BM
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents PTout As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents BTNAjouter As System.Windows.Forms.Button
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents LVListe As System.Windows.Forms.ListView
    Friend WithEvents ColCommande As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColDescription As System.Windows.Forms.ColumnHeader
    Friend WithEvents MainMnu As System.Windows.Forms.MainMenu
    Friend WithEvents MnuFichier As System.Windows.Forms.MenuItem
    Friend WithEvents MnuOuvrir As System.Windows.Forms.MenuItem
    Friend WithEvents MnuQuitter As System.Windows.Forms.MenuItem
    Friend WithEvents MnuEnregistrer As System.Windows.Forms.MenuItem
    Friend WithEvents MnuEnrSous As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MnuInser As System.Windows.Forms.MenuItem
    Friend WithEvents MnuNouveau As System.Windows.Forms.MenuItem
    Friend WithEvents MnuChemAcc As System.Windows.Forms.MenuItem
    Friend WithEvents OFDAcc As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MnuApropos As System.Windows.Forms.MenuItem
    Friend WithEvents SFD As System.Windows.Forms.SaveFileDialog
    Friend WithEvents CBRetour As System.Windows.Forms.CheckBox
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents RTBDesc As System.Windows.Forms.RichTextBox
    Friend WithEvents MnuTest As System.Windows.Forms.MenuItem
    Friend WithEvents BtnTest As System.Windows.Forms.Button
    Friend WithEvents TabDesc As System.Windows.Forms.TabPage
    Friend WithEvents TBBatch As System.Windows.Forms.TextBox
    Friend WithEvents POptions As System.Windows.Forms.Panel
    Friend WithEvents StatBar As System.Windows.Forms.StatusBar
    Friend WithEvents NbLignes As System.Windows.Forms.StatusBarPanel
    Friend WithEvents TabOptions As System.Windows.Forms.TabPage
    Friend WithEvents NbCarrac As System.Windows.Forms.StatusBarPanel
    Friend WithEvents TabTout As System.Windows.Forms.TabControl
    Friend WithEvents TT As System.Windows.Forms.ToolTip
    Friend WithEvents CBMasque As System.Windows.Forms.CheckBox
    Friend WithEvents MnuDate6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuDate5 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuDate0 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuDate1 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuDate4 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuDate3 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuDate2 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuHeure0 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuHeure3 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuHeure1 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuHeure2 As System.Windows.Forms.MenuItem
    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(BM))
        Me.TT = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabTout = New System.Windows.Forms.TabControl()
        Me.TabOptions = New System.Windows.Forms.TabPage()
        Me.POptions = New System.Windows.Forms.Panel()
        Me.TabDesc = New System.Windows.Forms.TabPage()
        Me.RTBDesc = New System.Windows.Forms.RichTextBox()
        Me.PTout = New System.Windows.Forms.Panel()
        Me.TBBatch = New System.Windows.Forms.TextBox()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BTNAjouter = New System.Windows.Forms.Button()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.LVListe = New System.Windows.Forms.ListView()
        Me.ColCommande = New System.Windows.Forms.ColumnHeader()
        Me.ColDescription = New System.Windows.Forms.ColumnHeader()
        Me.MainMnu = New System.Windows.Forms.MainMenu()
        Me.MnuFichier = New System.Windows.Forms.MenuItem()
        Me.MnuNouveau = New System.Windows.Forms.MenuItem()
        Me.MnuOuvrir = New System.Windows.Forms.MenuItem()
        Me.MnuEnregistrer = New System.Windows.Forms.MenuItem()
        Me.MnuEnrSous = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MnuQuitter = New System.Windows.Forms.MenuItem()
        Me.MnuInser = New System.Windows.Forms.MenuItem()
        Me.MnuChemAcc = New System.Windows.Forms.MenuItem()
        Me.MnuDate0 = New System.Windows.Forms.MenuItem()
        Me.MnuDate1 = New System.Windows.Forms.MenuItem()
        Me.MnuDate4 = New System.Windows.Forms.MenuItem()
        Me.MnuDate3 = New System.Windows.Forms.MenuItem()
        Me.MnuDate2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MnuDate5 = New System.Windows.Forms.MenuItem()
        Me.MnuDate6 = New System.Windows.Forms.MenuItem()
        Me.MnuHeure0 = New System.Windows.Forms.MenuItem()
        Me.MnuHeure3 = New System.Windows.Forms.MenuItem()
        Me.MnuHeure1 = New System.Windows.Forms.MenuItem()
        Me.MnuHeure2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MnuApropos = New System.Windows.Forms.MenuItem()
        Me.StatBar = New System.Windows.Forms.StatusBar()
        Me.NbLignes = New System.Windows.Forms.StatusBarPanel()
        Me.NbCarrac = New System.Windows.Forms.StatusBarPanel()
        Me.OFD = New System.Windows.Forms.OpenFileDialog()
        Me.OFDAcc = New System.Windows.Forms.OpenFileDialog()
        Me.SFD = New System.Windows.Forms.SaveFileDialog()
        Me.CBRetour = New System.Windows.Forms.CheckBox()
        Me.CBMasque = New System.Windows.Forms.CheckBox()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MnuTest = New System.Windows.Forms.MenuItem()
        Me.BtnTest = New System.Windows.Forms.Button()
        Me.TabTout.SuspendLayout()
        Me.TabOptions.SuspendLayout()
        Me.TabDesc.SuspendLayout()
        Me.PTout.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.NbLignes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NbCarrac, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabTout
        '
        Me.TabTout.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabTout.Controls.Add(Me.TabOptions)
        Me.TabTout.Controls.Add(Me.TabDesc)
        Me.TabTout.Dock = System.Windows.Forms.DockStyle.Right
        Me.TabTout.Location = New System.Drawing.Point(336, 56)
        Me.TabTout.Name = "TabTout"
        Me.TabTout.SelectedIndex = 0
        Me.TabTout.Size = New System.Drawing.Size(237, 345)
        Me.TabTout.TabIndex = 6
        '
        'TabOptions
        '
        Me.TabOptions.Controls.Add(Me.POptions)
        Me.TabOptions.Location = New System.Drawing.Point(4, 24)
        Me.TabOptions.Name = "TabOptions"
        Me.TabOptions.Size = New System.Drawing.Size(229, 317)
        Me.TabOptions.TabIndex = 0
        Me.TabOptions.Text = "Options"
        '
        'POptions
        '
        Me.POptions.AutoScroll = True
        Me.POptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.POptions.Location = New System.Drawing.Point(0, 0)
        Me.POptions.Name = "POptions"
        Me.POptions.Size = New System.Drawing.Size(229, 317)
        Me.POptions.TabIndex = 0
        '
        'TabDesc
        '
        Me.TabDesc.Controls.Add(Me.RTBDesc)
        Me.TabDesc.Location = New System.Drawing.Point(4, 24)
        Me.TabDesc.Name = "TabDesc"
        Me.TabDesc.Size = New System.Drawing.Size(229, 317)
        Me.TabDesc.TabIndex = 1
        Me.TabDesc.Text = "Description"
        '
        'RTBDesc
        '
        Me.RTBDesc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RTBDesc.Location = New System.Drawing.Point(0, 0)
        Me.RTBDesc.Name = "RTBDesc"
        Me.RTBDesc.ReadOnly = True
        Me.RTBDesc.Size = New System.Drawing.Size(229, 317)
        Me.RTBDesc.TabIndex = 0
        Me.RTBDesc.Text = ""
        '
        'PTout
        '
        Me.PTout.Controls.Add(Me.TBBatch)
        Me.PTout.Controls.Add(Me.TabTout)
        Me.PTout.Controls.Add(Me.Splitter1)
        Me.PTout.Controls.Add(Me.Panel1)
        Me.PTout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PTout.DockPadding.Bottom = 1
        Me.PTout.Location = New System.Drawing.Point(0, 0)
        Me.PTout.Name = "PTout"
        Me.PTout.Size = New System.Drawing.Size(576, 402)
        Me.PTout.TabIndex = 0
        '
        'TBBatch
        '
        Me.TBBatch.AcceptsReturn = True
        Me.TBBatch.AcceptsTab = True
        Me.TBBatch.AllowDrop = True
        Me.TBBatch.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TBBatch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TBBatch.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBBatch.Location = New System.Drawing.Point(0, 56)
        Me.TBBatch.Multiline = True
        Me.TBBatch.Name = "TBBatch"
        Me.TBBatch.ReadOnly = False
        Me.TBBatch.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TBBatch.Size = New System.Drawing.Size(576, 345)
        Me.TBBatch.TabIndex = 5
        Me.TBBatch.Text = ""
        Me.TBBatch.WordWrap = False
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 48)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(576, 8)
        Me.Splitter1.TabIndex = 4
        Me.Splitter1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BTNAjouter)
        Me.Panel1.Controls.Add(Me.Splitter2)
        Me.Panel1.Controls.Add(Me.LVListe)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(576, 48)
        Me.Panel1.TabIndex = 3
        '
        'BTNAjouter
        '
        Me.BTNAjouter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BTNAjouter.Enabled = False
        Me.BTNAjouter.Image = CType(resources.GetObject("BTNAjouter.Image"), System.Drawing.Image)
        Me.BTNAjouter.Location = New System.Drawing.Point(0, 0)
        Me.BTNAjouter.Name = "BTNAjouter"
        Me.BTNAjouter.Size = New System.Drawing.Size(48, 48)
        Me.BTNAjouter.TabIndex = 1
        '
        'Splitter2
        '
        Me.Splitter2.Location = New System.Drawing.Point(48, 0)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.TabIndex = 0
        Me.Splitter2.TabStop = False
        '
        'LVListe
        '
        Me.LVListe.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.LVListe.AllowDrop = True
        Me.LVListe.Anchor = ((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right)
        Me.LVListe.BackColor = System.Drawing.SystemColors.Control
        Me.LVListe.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColCommande, Me.ColDescription})
        Me.LVListe.FullRowSelect = True
        Me.LVListe.GridLines = True
        Me.LVListe.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LVListe.LabelEdit = True
        Me.LVListe.LabelWrap = False
        Me.LVListe.Location = New System.Drawing.Point(56, 0)
        Me.LVListe.MultiSelect = False
        Me.LVListe.Name = "LVListe"
        Me.LVListe.Size = New System.Drawing.Size(520, 48)
        Me.LVListe.TabIndex = 0
        Me.LVListe.View = System.Windows.Forms.View.Details
        '
        'ColCommande
        '
        Me.ColCommande.Width = 100
        '
        'ColDescription
        '
        Me.ColDescription.Width = 252
        '
        'MainMnu
        '
        Me.MainMnu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuFichier, Me.MnuInser, Me.MenuItem3, Me.MenuItem1, Me.MnuTest})
        '
        'MnuFichier
        '
        Me.MnuFichier.Index = 0
        Me.MnuFichier.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuNouveau, Me.MnuOuvrir, Me.MnuEnregistrer, Me.MnuEnrSous, Me.MenuItem5, Me.MnuQuitter})
        Me.MnuFichier.Text = "Fichier"
        '
        'MnuNouveau
        '
        Me.MnuNouveau.Index = 0
        Me.MnuNouveau.Text = "Nouveau"
        '
        'MnuOuvrir
        '
        Me.MnuOuvrir.Index = 1
        Me.MnuOuvrir.Text = "Ouvrir..."
        '
        'MnuEnregistrer
        '
        Me.MnuEnregistrer.Index = 2
        Me.MnuEnregistrer.Text = "Enregistrer"
        '
        'MnuEnrSous
        '
        Me.MnuEnrSous.Index = 3
        Me.MnuEnrSous.Text = "Enregistrer sous..."
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 4
        Me.MenuItem5.Text = "-"
        '
        'MnuQuitter
        '
        Me.MnuQuitter.Index = 5
        Me.MnuQuitter.Text = "Quitter"
        '
        'MnuInser
        '
        Me.MnuInser.Index = 1
        Me.MnuInser.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuChemAcc, Me.MnuDate0, Me.MnuDate1, Me.MnuDate4, Me.MnuDate3, Me.MnuDate2, Me.MenuItem2, Me.MnuDate5, Me.MnuDate6, Me.MnuHeure0, Me.MnuHeure3, Me.MnuHeure1, Me.MnuHeure2})
        Me.MnuInser.Text = "Insérer"
        '
        'MnuChemAcc
        '
        Me.MnuChemAcc.Index = 0
        Me.MnuChemAcc.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftP
        Me.MnuChemAcc.Text = "Chemin d'accés..."
        '
        'MnuDate0
        '
        Me.MnuDate0.Index = 1
        Me.MnuDate0.ShowShortcut = False
        Me.MnuDate0.Text = "JJ-MM-AA"
        '
        'MnuDate1
        '
        Me.MnuDate1.Index = 2
        Me.MnuDate1.Shortcut = System.Windows.Forms.Shortcut.CtrlShift1
        Me.MnuDate1.Text = "JJ/MM/AA"
        '
        'MnuDate4
        '
        Me.MnuDate4.Index = 3
        Me.MnuDate4.ShowShortcut = False
        Me.MnuDate4.Text = "JJMMAA"
        '
        'MnuDate3
        '
        Me.MnuDate3.Index = 4
        Me.MnuDate3.ShowShortcut = False
        Me.MnuDate3.Text = "MM/JJ/AA"
        '
        'MnuDate2
        '
        Me.MnuDate2.Index = 5
        Me.MnuDate2.Shortcut = System.Windows.Forms.Shortcut.CtrlShift2
        Me.MnuDate2.Text = "MM-JJ-AA"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 6
        Me.MenuItem2.Text = "-"
        '
        'MnuDate5
        '
        Me.MnuDate5.Index = 7
        Me.MnuDate5.ShowShortcut = False
        Me.MnuDate5.Text = "MMJJAA"
        '
        'MnuDate6
        '
        Me.MnuDate6.Index = 8
        Me.MnuDate6.ShowShortcut = False
        Me.MnuDate6.Text = "AAMMJJ"
        '
        'MnuHeure0
        '
        Me.MnuHeure0.Index = 9
        Me.MnuHeure0.ShowShortcut = False
        Me.MnuHeure0.Text = "hh:mm"
        '
        'MnuHeure3
        '
        Me.MnuHeure3.Index = 10
        Me.MnuHeure3.ShowShortcut = False
        Me.MnuHeure3.Text = "hhmm"
        '
        'MnuHeure1
        '
        Me.MnuHeure1.Index = 11
        Me.MnuHeure1.Shortcut = System.Windows.Forms.Shortcut.CtrlShift3
        Me.MnuHeure1.Text = "hh:mm:ss"
        '
        'MnuHeure2
        '
        Me.MnuHeure2.Index = 12
        Me.MnuHeure2.Shortcut = System.Windows.Forms.Shortcut.CtrlShift4
        Me.MnuHeure2.Text = "hhmmss"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MnuApropos})
        Me.MenuItem3.Text = "?"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 3
        Me.MenuItem1.Text = ""
        '
        'MnuApropos
        '
        Me.MnuApropos.Index = 0
        Me.MnuApropos.Text = "A propos de BatchMaker..."
        '
        'StatBar
        '
        Me.StatBar.Location = New System.Drawing.Point(0, 402)
        Me.StatBar.Name = "StatBar"
        Me.StatBar.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.NbLignes, Me.NbCarrac})
        Me.StatBar.ShowPanels = True
        Me.StatBar.Size = New System.Drawing.Size(576, 22)
        Me.StatBar.TabIndex = 4
        '
        'NbLignes
        '
        Me.NbLignes.Width = 200
        '
        'OFD
        '
        Me.OFD.DefaultExt = "bsch"
        Me.OFD.Filter = "Schéma d'action utilisant le moteur de Batch (*.bsch)|*.bsch|Tous les fichiers (*" & _
            ".*)|*.*"
        '
        'OFDAcc
        '
        Me.OFDAcc.DefaultExt = "EXE"
        Me.OFDAcc.Filter = "Executables|*.EXE;*.COM;*.BAT;*.CMD;*.PIF;*.SCR|Tous les fichiers (*.*)|*.*"
        '
        'SFD
        '
        Me.SFD.DefaultExt = "bsch"
        Me.SFD.Filter = "Schéma d'action utilisant le moteur de Batch (*.bsch)|*.bsch|Tous les fichiers (*" & _
            ".*)|*.*"
        '
        'CBRetour
        '
        Me.CBRetour.Appearance = System.Windows.Forms.Appearance.Button
        Me.CBRetour.Checked = True
        Me.CBRetour.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBRetour.Location = New System.Drawing.Point(276, 197)
        Me.CBRetour.Name = "CBRetour"
        Me.CBRetour.Size = New System.Drawing.Size(48, 23)
        Me.CBRetour.TabIndex = 8
        Me.CBRetour.Text = "Retour"
        '
        'CBMasque
        '
        Me.CBMasque.Appearance = System.Windows.Forms.Appearance.Button
        Me.CBMasque.Location = New System.Drawing.Point(296, 120)
        Me.CBMasque.Name = "CBMasque"
        Me.CBMasque.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CBMasque.Size = New System.Drawing.Size(24, 20)
        Me.CBMasque.TabIndex = 18
        Me.CBMasque.Text = "@"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = -1
        Me.MenuItem4.Text = "?"
        '
        'MnuTest
        '
        Me.MnuTest.Index = 4
        Me.MnuTest.Shortcut = System.Windows.Forms.Shortcut.CtrlT
        Me.MnuTest.Text = "Tester"
        '
        'BtnTest
        '
        Me.BtnTest.Location = New System.Drawing.Point(328, 336)
        Me.BtnTest.Name = "BtnTest"
        Me.BtnTest.TabIndex = 6
        Me.BtnTest.Text = "Tester"
        '
        'BM
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(576, 424)
        Me.Controls.Add(Me.BtnTest)
        Me.Controls.Add(Me.CBMasque)
        Me.Controls.Add(Me.CBRetour)
        Me.Controls.Add(Me.PTout)
        Me.Controls.Add(Me.StatBar)
        Me.Menu = Me.MainMnu
        Me.MinimumSize = New System.Drawing.Size(584, 456)
        Me.Name = "BM"
        Me.Text = "BatchMaker"
        Me.TabTout.ResumeLayout(False)
        Me.TabOptions.ResumeLayout(False)
        Me.TabDesc.ResumeLayout(False)
        Me.PTout.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.NbLignes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NbCarrac, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
