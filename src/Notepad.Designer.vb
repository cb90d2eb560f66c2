Partial Class Notepad
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Notepad))
        Me.Ribbon_Options = New mRibbon.RibbonControl
        Me.TabPage1 = New mRibbon.RibbonTab
        Me.TabPage2 = New mRibbon.RibbonTab
        Me.RibbonGroup1 = New mRibbon.RibbonGroup
        Me.btn_ouvrir = New mRibbon.RibbonButton
        Me.btn_enregistrer = New mRibbon.RibbonButton
        Me.btn_nouveau = New mRibbon.RibbonButton
        Me.RibbonGroup5 = New mRibbon.RibbonGroup
        Me.btn_suppronglet = New mRibbon.RibbonButton
        Me.btn_puces = New mRibbon.RibbonItem
        Me.btn_aligngauche = New mRibbon.RibbonItem
        Me.btn_centre = New mRibbon.RibbonItem
        Me.Suivant = New mRibbon.RibbonItem
        Me.btn_aligndroite = New mRibbon.RibbonItem
        Me.Annuler = New mRibbon.RibbonItem
        Me.RibbonGroup7 = New mRibbon.RibbonGroup
        Me.btn_remplace = New mRibbon.RibbonButton
        Me.btn_recherche = New mRibbon.RibbonButton
        Me.RibbonGroup8 = New mRibbon.RibbonGroup
        Me.Couper = New mRibbon.RibbonItem
        Me.Copier = New mRibbon.RibbonItem
        Me.Coller = New mRibbon.RibbonButton
        Me.RibbonGroup3 = New mRibbon.RibbonGroup
        Me.btn_barré = New mRibbon.RibbonItem
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.btn_effacer = New mRibbon.RibbonButton
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.btn_souligné = New mRibbon.RibbonItem
        Me.btn_italique = New mRibbon.RibbonItem
        Me.btn_gras = New mRibbon.RibbonItem
        Me.TabPage3 = New mRibbon.RibbonTab
        Me.RibbonGroup4 = New mRibbon.RibbonGroup
        Me.btn_imprimer = New mRibbon.RibbonButton
        Me.btn_aperçu = New mRibbon.RibbonButton
        Me.btn_miseenpage = New mRibbon.RibbonButton
        Me.RibbonGroup2 = New mRibbon.RibbonGroup
        Me.btn_default = New mRibbon.RibbonItem
        Me.btn_gris = New mRibbon.RibbonItem
        Me.btn_bleu = New mRibbon.RibbonItem
        Me.Ribbon_Tab = New mRibbon.RibbonControl
        Me.nbonglets = New mRibbon.RibbonTab
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.Nshortcut = New System.Windows.Forms.ToolStripMenuItem
        Me.Oshortcut = New System.Windows.Forms.ToolStripMenuItem
        Me.Sshortcut = New System.Windows.Forms.ToolStripMenuItem
        Me.Fshortcut = New System.Windows.Forms.ToolStripMenuItem
        Me.Hshortcut = New System.Windows.Forms.ToolStripMenuItem
        Me.Pshortcut = New System.Windows.Forms.ToolStripMenuItem
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Item_New = New System.Windows.Forms.ToolStripMenuItem
        Me.Item_Duplicate = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.Item_Close = New System.Windows.Forms.ToolStripMenuItem
        Me.Item_CloseAll = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Item_Cut = New System.Windows.Forms.ToolStripMenuItem
        Me.Item_Copy = New System.Windows.Forms.ToolStripMenuItem
        Me.Item_Paste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.Item_UpperCase = New System.Windows.Forms.ToolStripMenuItem
        Me.Item_LowerCase = New System.Windows.Forms.ToolStripMenuItem
        Me.Ribbon_Options.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.RibbonGroup1.SuspendLayout()
        Me.RibbonGroup5.SuspendLayout()
        CType(Me.btn_puces, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btn_aligngauche, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btn_centre, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Suivant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btn_aligndroite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Annuler, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RibbonGroup7.SuspendLayout()
        Me.RibbonGroup8.SuspendLayout()
        CType(Me.Couper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Copier, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RibbonGroup3.SuspendLayout()
        CType(Me.btn_barré, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btn_souligné, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btn_italique, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btn_gras, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.RibbonGroup4.SuspendLayout()
        Me.RibbonGroup2.SuspendLayout()
        CType(Me.btn_default, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btn_gris, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btn_bleu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Ribbon_Tab.SuspendLayout()
        Me.nbonglets.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Ribbon_Options
        '
        Me.Ribbon_Options.AccessibleDescription = Nothing
        Me.Ribbon_Options.AccessibleName = Nothing
        resources.ApplyResources(Me.Ribbon_Options, "Ribbon_Options")
        Me.Ribbon_Options.BackgroundImage = Nothing
        Me.Ribbon_Options.Controls.Add(Me.TabPage1)
        Me.Ribbon_Options.Controls.Add(Me.TabPage2)
        Me.Ribbon_Options.Controls.Add(Me.TabPage3)
        Me.Ribbon_Options.Name = "Ribbon_Options"
        Me.Ribbon_Options.SelectedIndex = 0
        Me.ToolTip1.SetToolTip(Me.Ribbon_Options, resources.GetString("Ribbon_Options.ToolTip"))
        '
        'TabPage1
        '
        Me.TabPage1.AccessibleDescription = Nothing
        Me.TabPage1.AccessibleName = Nothing
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.BackgroundImage = Nothing
        Me.TabPage1.Font = Nothing
        Me.TabPage1.Name = "TabPage1"
        Me.ToolTip1.SetToolTip(Me.TabPage1, resources.GetString("TabPage1.ToolTip"))
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.AccessibleDescription = Nothing
        Me.TabPage2.AccessibleName = Nothing
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.BackgroundImage = Nothing
        Me.TabPage2.Controls.Add(Me.RibbonGroup1)
        Me.TabPage2.Controls.Add(Me.RibbonGroup5)
        Me.TabPage2.Controls.Add(Me.RibbonGroup7)
        Me.TabPage2.Controls.Add(Me.RibbonGroup8)
        Me.TabPage2.Controls.Add(Me.RibbonGroup3)
        Me.TabPage2.Font = Nothing
        Me.TabPage2.Name = "TabPage2"
        Me.ToolTip1.SetToolTip(Me.TabPage2, resources.GetString("TabPage2.ToolTip"))
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'RibbonGroup1
        '
        Me.RibbonGroup1.AccessibleDescription = Nothing
        Me.RibbonGroup1.AccessibleName = Nothing
        resources.ApplyResources(Me.RibbonGroup1, "RibbonGroup1")
        Me.RibbonGroup1.BackgroundImage = Nothing
        Me.RibbonGroup1.Controls.Add(Me.btn_ouvrir)
        Me.RibbonGroup1.Controls.Add(Me.btn_enregistrer)
        Me.RibbonGroup1.Controls.Add(Me.btn_nouveau)
        Me.RibbonGroup1.Name = "RibbonGroup1"
        Me.RibbonGroup1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.RibbonGroup1, resources.GetString("RibbonGroup1.ToolTip"))
        '
        'btn_ouvrir
        '
        Me.btn_ouvrir.AccessibleDescription = Nothing
        Me.btn_ouvrir.AccessibleName = Nothing
        resources.ApplyResources(Me.btn_ouvrir, "btn_ouvrir")
        Me.btn_ouvrir.Font = Nothing
        Me.btn_ouvrir.Image = My.Resources.Resources.ouvrir
        Me.btn_ouvrir.IsFlat = True
        Me.btn_ouvrir.IsPressed = False
        Me.btn_ouvrir.Name = "btn_ouvrir"
        Me.ToolTip1.SetToolTip(Me.btn_ouvrir, resources.GetString("btn_ouvrir.ToolTip"))
        '
        'btn_enregistrer
        '
        Me.btn_enregistrer.AccessibleDescription = Nothing
        Me.btn_enregistrer.AccessibleName = Nothing
        resources.ApplyResources(Me.btn_enregistrer, "btn_enregistrer")
        Me.btn_enregistrer.Font = Nothing
        Me.btn_enregistrer.Image = My.Resources.Resources.enregistrer
        Me.btn_enregistrer.IsFlat = True
        Me.btn_enregistrer.IsPressed = False
        Me.btn_enregistrer.Name = "btn_enregistrer"
        Me.ToolTip1.SetToolTip(Me.btn_enregistrer, resources.GetString("btn_enregistrer.ToolTip"))
        '
        'btn_nouveau
        '
        Me.btn_nouveau.AccessibleDescription = Nothing
        Me.btn_nouveau.AccessibleName = Nothing
        resources.ApplyResources(Me.btn_nouveau, "btn_nouveau")
        Me.btn_nouveau.Font = Nothing
        Me.btn_nouveau.Image = My.Resources.Resources.nouveau
        Me.btn_nouveau.IsFlat = True
        Me.btn_nouveau.IsPressed = False
        Me.btn_nouveau.Name = "btn_nouveau"
        Me.ToolTip1.SetToolTip(Me.btn_nouveau, resources.GetString("btn_nouveau.ToolTip"))
        '
        'RibbonGroup5
        '
        Me.RibbonGroup5.AccessibleDescription = Nothing
        Me.RibbonGroup5.AccessibleName = Nothing
        resources.ApplyResources(Me.RibbonGroup5, "RibbonGroup5")
        Me.RibbonGroup5.BackgroundImage = Nothing
        Me.RibbonGroup5.Controls.Add(Me.btn_suppronglet)
        Me.RibbonGroup5.Controls.Add(Me.btn_puces)
        Me.RibbonGroup5.Controls.Add(Me.btn_aligngauche)
        Me.RibbonGroup5.Controls.Add(Me.btn_centre)
        Me.RibbonGroup5.Controls.Add(Me.Suivant)
        Me.RibbonGroup5.Controls.Add(Me.btn_aligndroite)
        Me.RibbonGroup5.Controls.Add(Me.Annuler)
        Me.RibbonGroup5.Name = "RibbonGroup5"
        Me.RibbonGroup5.TabStop = False
        Me.ToolTip1.SetToolTip(Me.RibbonGroup5, resources.GetString("RibbonGroup5.ToolTip"))
        '
        'btn_suppronglet
        '
        Me.btn_suppronglet.AccessibleDescription = Nothing
        Me.btn_suppronglet.AccessibleName = Nothing
        resources.ApplyResources(Me.btn_suppronglet, "btn_suppronglet")
        Me.btn_suppronglet.Font = Nothing
        Me.btn_suppronglet.Image = My.Resources.Resources.supprimer
        Me.btn_suppronglet.IsFlat = True
        Me.btn_suppronglet.IsPressed = False
        Me.btn_suppronglet.Name = "btn_suppronglet"
        Me.ToolTip1.SetToolTip(Me.btn_suppronglet, resources.GetString("btn_suppronglet.ToolTip"))
        '
        'btn_puces
        '
        Me.btn_puces.AccessibleDescription = Nothing
        Me.btn_puces.AccessibleName = Nothing
        resources.ApplyResources(Me.btn_puces, "btn_puces")
        Me.btn_puces.BackgroundImage = Nothing
        Me.btn_puces.Font = Nothing
        Me.btn_puces.Image = My.Resources.Resources.puces
        Me.btn_puces.ImageLocation = Nothing
        Me.btn_puces.IsPressed = False
        Me.btn_puces.Name = "btn_puces"
        Me.btn_puces.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btn_puces, resources.GetString("btn_puces.ToolTip"))
        '
        'btn_aligngauche
        '
        Me.btn_aligngauche.AccessibleDescription = Nothing
        Me.btn_aligngauche.AccessibleName = Nothing
        resources.ApplyResources(Me.btn_aligngauche, "btn_aligngauche")
        Me.btn_aligngauche.BackgroundImage = Nothing
        Me.btn_aligngauche.Font = Nothing
        Me.btn_aligngauche.Image = My.Resources.Resources.left
        Me.btn_aligngauche.ImageLocation = Nothing
        Me.btn_aligngauche.IsPressed = False
        Me.btn_aligngauche.Name = "btn_aligngauche"
        Me.btn_aligngauche.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btn_aligngauche, resources.GetString("btn_aligngauche.ToolTip"))
        '
        'btn_centre
        '
        Me.btn_centre.AccessibleDescription = Nothing
        Me.btn_centre.AccessibleName = Nothing
        resources.ApplyResources(Me.btn_centre, "btn_centre")
        Me.btn_centre.BackgroundImage = Nothing
        Me.btn_centre.Font = Nothing
        Me.btn_centre.Image = My.Resources.Resources.centre
        Me.btn_centre.ImageLocation = Nothing
        Me.btn_centre.IsPressed = False
        Me.btn_centre.Name = "btn_centre"
        Me.btn_centre.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btn_centre, resources.GetString("btn_centre.ToolTip"))
        '
        'Suivant
        '
        Me.Suivant.AccessibleDescription = Nothing
        Me.Suivant.AccessibleName = Nothing
        resources.ApplyResources(Me.Suivant, "Suivant")
        Me.Suivant.BackgroundImage = Nothing
        Me.Suivant.Font = Nothing
        Me.Suivant.Image = My.Resources.Resources.suivant
        Me.Suivant.ImageLocation = Nothing
        Me.Suivant.IsPressed = False
        Me.Suivant.Name = "Suivant"
        Me.Suivant.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Suivant, resources.GetString("Suivant.ToolTip"))
        '
        'btn_aligndroite
        '
        Me.btn_aligndroite.AccessibleDescription = Nothing
        Me.btn_aligndroite.AccessibleName = Nothing
        resources.ApplyResources(Me.btn_aligndroite, "btn_aligndroite")
        Me.btn_aligndroite.BackgroundImage = Nothing
        Me.btn_aligndroite.Font = Nothing
        Me.btn_aligndroite.Image = My.Resources.Resources.right
        Me.btn_aligndroite.ImageLocation = Nothing
        Me.btn_aligndroite.IsPressed = False
        Me.btn_aligndroite.Name = "btn_aligndroite"
        Me.btn_aligndroite.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btn_aligndroite, resources.GetString("btn_aligndroite.ToolTip"))
        '
        'Annuler
        '
        Me.Annuler.AccessibleDescription = Nothing
        Me.Annuler.AccessibleName = Nothing
        resources.ApplyResources(Me.Annuler, "Annuler")
        Me.Annuler.BackColor = System.Drawing.Color.Transparent
        Me.Annuler.BackgroundImage = Nothing
        Me.Annuler.Font = Nothing
        Me.Annuler.Image = My.Resources.Resources.precedent
        Me.Annuler.ImageLocation = Nothing
        Me.Annuler.IsPressed = False
        Me.Annuler.Name = "Annuler"
        Me.Annuler.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Annuler, resources.GetString("Annuler.ToolTip"))
        '
        'RibbonGroup7
        '
        Me.RibbonGroup7.AccessibleDescription = Nothing
        Me.RibbonGroup7.AccessibleName = Nothing
        resources.ApplyResources(Me.RibbonGroup7, "RibbonGroup7")
        Me.RibbonGroup7.BackgroundImage = Nothing
        Me.RibbonGroup7.Controls.Add(Me.btn_remplace)
        Me.RibbonGroup7.Controls.Add(Me.btn_recherche)
        Me.RibbonGroup7.Name = "RibbonGroup7"
        Me.RibbonGroup7.TabStop = False
        Me.ToolTip1.SetToolTip(Me.RibbonGroup7, resources.GetString("RibbonGroup7.ToolTip"))
        '
        'btn_remplace
        '
        Me.btn_remplace.AccessibleDescription = Nothing
        Me.btn_remplace.AccessibleName = Nothing
        resources.ApplyResources(Me.btn_remplace, "btn_remplace")
        Me.btn_remplace.Font = Nothing
        Me.btn_remplace.Image = My.Resources.Resources.remplacer
        Me.btn_remplace.IsFlat = True
        Me.btn_remplace.IsPressed = False
        Me.btn_remplace.Name = "btn_remplace"
        Me.ToolTip1.SetToolTip(Me.btn_remplace, resources.GetString("btn_remplace.ToolTip"))
        '
        'btn_recherche
        '
        Me.btn_recherche.AccessibleDescription = Nothing
        Me.btn_recherche.AccessibleName = Nothing
        resources.ApplyResources(Me.btn_recherche, "btn_recherche")
        Me.btn_recherche.Font = Nothing
        Me.btn_recherche.Image = My.Resources.Resources.rechercher
        Me.btn_recherche.IsFlat = True
        Me.btn_recherche.IsPressed = False
        Me.btn_recherche.Name = "btn_recherche"
        Me.ToolTip1.SetToolTip(Me.btn_recherche, resources.GetString("btn_recherche.ToolTip"))
        '
        'RibbonGroup8
        '
        Me.RibbonGroup8.AccessibleDescription = Nothing
        Me.RibbonGroup8.AccessibleName = Nothing
        resources.ApplyResources(Me.RibbonGroup8, "RibbonGroup8")
        Me.RibbonGroup8.BackgroundImage = Nothing
        Me.RibbonGroup8.Controls.Add(Me.Couper)
        Me.RibbonGroup8.Controls.Add(Me.Copier)
        Me.RibbonGroup8.Controls.Add(Me.Coller)
        Me.RibbonGroup8.Name = "RibbonGroup8"
        Me.RibbonGroup8.TabStop = False
        Me.ToolTip1.SetToolTip(Me.RibbonGroup8, resources.GetString("RibbonGroup8.ToolTip"))
        '
        'Couper
        '
        Me.Couper.AccessibleDescription = Nothing
        Me.Couper.AccessibleName = Nothing
        resources.ApplyResources(Me.Couper, "Couper")
        Me.Couper.BackgroundImage = Nothing
        Me.Couper.Font = Nothing
        Me.Couper.Image = My.Resources.Resources.cut
        Me.Couper.ImageLocation = Nothing
        Me.Couper.IsPressed = False
        Me.Couper.Name = "Couper"
        Me.Couper.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Couper, resources.GetString("Couper.ToolTip"))
        '
        'Copier
        '
        Me.Copier.AccessibleDescription = Nothing
        Me.Copier.AccessibleName = Nothing
        resources.ApplyResources(Me.Copier, "Copier")
        Me.Copier.BackgroundImage = Nothing
        Me.Copier.Font = Nothing
        Me.Copier.Image = My.Resources.Resources.copy
        Me.Copier.ImageLocation = Nothing
        Me.Copier.IsPressed = False
        Me.Copier.Name = "Copier"
        Me.Copier.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Copier, resources.GetString("Copier.ToolTip"))
        '
        'Coller
        '
        Me.Coller.AccessibleDescription = Nothing
        Me.Coller.AccessibleName = Nothing
        resources.ApplyResources(Me.Coller, "Coller")
        Me.Coller.Image = My.Resources.Resources.coller
        Me.Coller.IsFlat = True
        Me.Coller.IsPressed = False
        Me.Coller.Name = "Coller"
        Me.ToolTip1.SetToolTip(Me.Coller, resources.GetString("Coller.ToolTip"))
        '
        'RibbonGroup3
        '
        Me.RibbonGroup3.AccessibleDescription = Nothing
        Me.RibbonGroup3.AccessibleName = Nothing
        resources.ApplyResources(Me.RibbonGroup3, "RibbonGroup3")
        Me.RibbonGroup3.BackgroundImage = Nothing
        Me.RibbonGroup3.Controls.Add(Me.btn_barré)
        Me.RibbonGroup3.Controls.Add(Me.ComboBox2)
        Me.RibbonGroup3.Controls.Add(Me.btn_effacer)
        Me.RibbonGroup3.Controls.Add(Me.ComboBox1)
        Me.RibbonGroup3.Controls.Add(Me.btn_souligné)
        Me.RibbonGroup3.Controls.Add(Me.btn_italique)
        Me.RibbonGroup3.Controls.Add(Me.btn_gras)
        Me.RibbonGroup3.Name = "RibbonGroup3"
        Me.RibbonGroup3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.RibbonGroup3, resources.GetString("RibbonGroup3.ToolTip"))
        '
        'btn_barré
        '
        Me.btn_barré.AccessibleDescription = Nothing
        Me.btn_barré.AccessibleName = Nothing
        resources.ApplyResources(Me.btn_barré, "btn_barré")
        Me.btn_barré.BackgroundImage = Nothing
        Me.btn_barré.Font = Nothing
        Me.btn_barré.Image = My.Resources.Resources.barré
        Me.btn_barré.ImageLocation = Nothing
        Me.btn_barré.IsPressed = False
        Me.btn_barré.Name = "btn_barré"
        Me.btn_barré.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btn_barré, resources.GetString("btn_barré.ToolTip"))
        '
        'ComboBox2
        '
        Me.ComboBox2.AccessibleDescription = Nothing
        Me.ComboBox2.AccessibleName = Nothing
        resources.ApplyResources(Me.ComboBox2, "ComboBox2")
        Me.ComboBox2.BackgroundImage = Nothing
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Font = Nothing
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Name = "ComboBox2"
        Me.ToolTip1.SetToolTip(Me.ComboBox2, resources.GetString("ComboBox2.ToolTip"))
        '
        'btn_effacer
        '
        Me.btn_effacer.AccessibleDescription = Nothing
        Me.btn_effacer.AccessibleName = Nothing
        resources.ApplyResources(Me.btn_effacer, "btn_effacer")
        Me.btn_effacer.Font = Nothing
        Me.btn_effacer.Image = My.Resources.Resources.effacer
        Me.btn_effacer.IsFlat = True
        Me.btn_effacer.IsPressed = False
        Me.btn_effacer.Name = "btn_effacer"
        Me.ToolTip1.SetToolTip(Me.btn_effacer, resources.GetString("btn_effacer.ToolTip"))
        '
        'ComboBox1
        '
        Me.ComboBox1.AccessibleDescription = Nothing
        Me.ComboBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.ComboBox1, "ComboBox1")
        Me.ComboBox1.BackgroundImage = Nothing
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.DropDownWidth = 170
        Me.ComboBox1.Font = Nothing
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Name = "ComboBox1"
        Me.ToolTip1.SetToolTip(Me.ComboBox1, resources.GetString("ComboBox1.ToolTip"))
        '
        'btn_souligné
        '
        Me.btn_souligné.AccessibleDescription = Nothing
        Me.btn_souligné.AccessibleName = Nothing
        resources.ApplyResources(Me.btn_souligné, "btn_souligné")
        Me.btn_souligné.BackgroundImage = Nothing
        Me.btn_souligné.Font = Nothing
        Me.btn_souligné.Image = My.Resources.Resources.underlne
        Me.btn_souligné.ImageLocation = Nothing
        Me.btn_souligné.IsPressed = False
        Me.btn_souligné.Name = "btn_souligné"
        Me.btn_souligné.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btn_souligné, resources.GetString("btn_souligné.ToolTip"))
        '
        'btn_italique
        '
        Me.btn_italique.AccessibleDescription = Nothing
        Me.btn_italique.AccessibleName = Nothing
        resources.ApplyResources(Me.btn_italique, "btn_italique")
        Me.btn_italique.BackgroundImage = Nothing
        Me.btn_italique.Font = Nothing
        Me.btn_italique.Image = My.Resources.Resources.italic
        Me.btn_italique.ImageLocation = Nothing
        Me.btn_italique.IsPressed = False
        Me.btn_italique.Name = "btn_italique"
        Me.btn_italique.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btn_italique, resources.GetString("btn_italique.ToolTip"))
        '
        'btn_gras
        '
        Me.btn_gras.AccessibleDescription = Nothing
        Me.btn_gras.AccessibleName = Nothing
        resources.ApplyResources(Me.btn_gras, "btn_gras")
        Me.btn_gras.BackgroundImage = Nothing
        Me.btn_gras.Font = Nothing
        Me.btn_gras.Image = My.Resources.Resources.bold
        Me.btn_gras.ImageLocation = Nothing
        Me.btn_gras.IsPressed = False
        Me.btn_gras.Name = "btn_gras"
        Me.btn_gras.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btn_gras, resources.GetString("btn_gras.ToolTip"))
        '
        'TabPage3
        '
        Me.TabPage3.AccessibleDescription = Nothing
        Me.TabPage3.AccessibleName = Nothing
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.BackgroundImage = Nothing
        Me.TabPage3.Controls.Add(Me.RibbonGroup4)
        Me.TabPage3.Controls.Add(Me.RibbonGroup2)
        Me.TabPage3.Font = Nothing
        Me.TabPage3.Name = "TabPage3"
        Me.ToolTip1.SetToolTip(Me.TabPage3, resources.GetString("TabPage3.ToolTip"))
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'RibbonGroup4
        '
        Me.RibbonGroup4.AccessibleDescription = Nothing
        Me.RibbonGroup4.AccessibleName = Nothing
        resources.ApplyResources(Me.RibbonGroup4, "RibbonGroup4")
        Me.RibbonGroup4.BackgroundImage = Nothing
        Me.RibbonGroup4.Controls.Add(Me.btn_imprimer)
        Me.RibbonGroup4.Controls.Add(Me.btn_aperçu)
        Me.RibbonGroup4.Controls.Add(Me.btn_miseenpage)
        Me.RibbonGroup4.Font = Nothing
        Me.RibbonGroup4.Name = "RibbonGroup4"
        Me.RibbonGroup4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.RibbonGroup4, resources.GetString("RibbonGroup4.ToolTip"))
        '
        'btn_imprimer
        '
        Me.btn_imprimer.AccessibleDescription = Nothing
        Me.btn_imprimer.AccessibleName = Nothing
        resources.ApplyResources(Me.btn_imprimer, "btn_imprimer")
        Me.btn_imprimer.Font = Nothing
        Me.btn_imprimer.Image = My.Resources.Resources.imprimer
        Me.btn_imprimer.IsFlat = True
        Me.btn_imprimer.IsPressed = False
        Me.btn_imprimer.Name = "btn_imprimer"
        Me.ToolTip1.SetToolTip(Me.btn_imprimer, resources.GetString("btn_imprimer.ToolTip"))
        '
        'btn_aperçu
        '
        Me.btn_aperçu.AccessibleDescription = Nothing
        Me.btn_aperçu.AccessibleName = Nothing
        resources.ApplyResources(Me.btn_aperçu, "btn_aperçu")
        Me.btn_aperçu.Font = Nothing
        Me.btn_aperçu.Image = My.Resources.Resources.aperçu
        Me.btn_aperçu.IsFlat = True
        Me.btn_aperçu.IsPressed = False
        Me.btn_aperçu.Name = "btn_aperçu"
        Me.ToolTip1.SetToolTip(Me.btn_aperçu, resources.GetString("btn_aperçu.ToolTip"))
        '
        'btn_miseenpage
        '
        Me.btn_miseenpage.AccessibleDescription = Nothing
        Me.btn_miseenpage.AccessibleName = Nothing
        resources.ApplyResources(Me.btn_miseenpage, "btn_miseenpage")
        Me.btn_miseenpage.Font = Nothing
        Me.btn_miseenpage.Image = My.Resources.Resources.miseenpage
        Me.btn_miseenpage.IsFlat = True
        Me.btn_miseenpage.IsPressed = False
        Me.btn_miseenpage.Name = "btn_miseenpage"
        Me.ToolTip1.SetToolTip(Me.btn_miseenpage, resources.GetString("btn_miseenpage.ToolTip"))
        '
        'RibbonGroup2
        '
        Me.RibbonGroup2.AccessibleDescription = Nothing
        Me.RibbonGroup2.AccessibleName = Nothing
        resources.ApplyResources(Me.RibbonGroup2, "RibbonGroup2")
        Me.RibbonGroup2.BackgroundImage = Nothing
        Me.RibbonGroup2.Controls.Add(Me.btn_default)
        Me.RibbonGroup2.Controls.Add(Me.btn_gris)
        Me.RibbonGroup2.Controls.Add(Me.btn_bleu)
        Me.RibbonGroup2.Font = Nothing
        Me.RibbonGroup2.Name = "RibbonGroup2"
        Me.RibbonGroup2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.RibbonGroup2, resources.GetString("RibbonGroup2.ToolTip"))
        '
        'btn_default
        '
        Me.btn_default.AccessibleDescription = Nothing
        Me.btn_default.AccessibleName = Nothing
        resources.ApplyResources(Me.btn_default, "btn_default")
        Me.btn_default.BackgroundImage = Nothing
        Me.btn_default.Font = Nothing
        Me.btn_default.Image = My.Resources.Resources.Colordefault
        Me.btn_default.ImageLocation = Nothing
        Me.btn_default.IsPressed = False
        Me.btn_default.Name = "btn_default"
        Me.btn_default.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btn_default, resources.GetString("btn_default.ToolTip"))
        '
        'btn_gris
        '
        Me.btn_gris.AccessibleDescription = Nothing
        Me.btn_gris.AccessibleName = Nothing
        resources.ApplyResources(Me.btn_gris, "btn_gris")
        Me.btn_gris.BackgroundImage = Nothing
        Me.btn_gris.Font = Nothing
        Me.btn_gris.Image = My.Resources.Resources.Colorblack
        Me.btn_gris.ImageLocation = Nothing
        Me.btn_gris.IsPressed = False
        Me.btn_gris.Name = "btn_gris"
        Me.btn_gris.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btn_gris, resources.GetString("btn_gris.ToolTip"))
        '
        'btn_bleu
        '
        Me.btn_bleu.AccessibleDescription = Nothing
        Me.btn_bleu.AccessibleName = Nothing
        resources.ApplyResources(Me.btn_bleu, "btn_bleu")
        Me.btn_bleu.BackgroundImage = Nothing
        Me.btn_bleu.ErrorImage = Nothing
        Me.btn_bleu.Font = Nothing
        Me.btn_bleu.Image = My.Resources.Resources.Colorblue
        Me.btn_bleu.ImageLocation = Nothing
        Me.btn_bleu.IsPressed = False
        Me.btn_bleu.Name = "btn_bleu"
        Me.btn_bleu.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btn_bleu, resources.GetString("btn_bleu.ToolTip"))
        '
        'Ribbon_Tab
        '
        Me.Ribbon_Tab.AccessibleDescription = Nothing
        Me.Ribbon_Tab.AccessibleName = Nothing
        resources.ApplyResources(Me.Ribbon_Tab, "Ribbon_Tab")
        Me.Ribbon_Tab.AllowDrop = True
        Me.Ribbon_Tab.BackgroundImage = Nothing
        Me.Ribbon_Tab.Controls.Add(Me.nbonglets)
        Me.Ribbon_Tab.Name = "Ribbon_Tab"
        Me.Ribbon_Tab.SelectedIndex = 0
        Me.ToolTip1.SetToolTip(Me.Ribbon_Tab, resources.GetString("Ribbon_Tab.ToolTip"))
        '
        'nbonglets
        '
        Me.nbonglets.AccessibleDescription = Nothing
        Me.nbonglets.AccessibleName = Nothing
        Me.nbonglets.AllowDrop = True
        resources.ApplyResources(Me.nbonglets, "nbonglets")
        Me.nbonglets.BackgroundImage = Nothing
        Me.nbonglets.Controls.Add(Me.MenuStrip1)
        Me.nbonglets.Font = Nothing
        Me.nbonglets.Name = "nbonglets"
        Me.ToolTip1.SetToolTip(Me.nbonglets, resources.GetString("nbonglets.ToolTip"))
        Me.nbonglets.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AccessibleDescription = Nothing
        Me.MenuStrip1.AccessibleName = Nothing
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.BackgroundImage = Nothing
        Me.MenuStrip1.Font = Nothing
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Nshortcut, Me.Oshortcut, Me.Sshortcut, Me.Fshortcut, Me.Hshortcut, Me.Pshortcut})
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.ToolTip1.SetToolTip(Me.MenuStrip1, resources.GetString("MenuStrip1.ToolTip"))
        '
        'Nshortcut
        '
        Me.Nshortcut.AccessibleDescription = Nothing
        Me.Nshortcut.AccessibleName = Nothing
        resources.ApplyResources(Me.Nshortcut, "Nshortcut")
        Me.Nshortcut.BackgroundImage = Nothing
        Me.Nshortcut.Name = "Nshortcut"
        Me.Nshortcut.ShortcutKeyDisplayString = Nothing
        '
        'Oshortcut
        '
        Me.Oshortcut.AccessibleDescription = Nothing
        Me.Oshortcut.AccessibleName = Nothing
        resources.ApplyResources(Me.Oshortcut, "Oshortcut")
        Me.Oshortcut.BackgroundImage = Nothing
        Me.Oshortcut.Name = "Oshortcut"
        Me.Oshortcut.ShortcutKeyDisplayString = Nothing
        '
        'Sshortcut
        '
        Me.Sshortcut.AccessibleDescription = Nothing
        Me.Sshortcut.AccessibleName = Nothing
        resources.ApplyResources(Me.Sshortcut, "Sshortcut")
        Me.Sshortcut.BackgroundImage = Nothing
        Me.Sshortcut.Name = "Sshortcut"
        Me.Sshortcut.ShortcutKeyDisplayString = Nothing
        '
        'Fshortcut
        '
        Me.Fshortcut.AccessibleDescription = Nothing
        Me.Fshortcut.AccessibleName = Nothing
        resources.ApplyResources(Me.Fshortcut, "Fshortcut")
        Me.Fshortcut.BackgroundImage = Nothing
        Me.Fshortcut.Name = "Fshortcut"
        Me.Fshortcut.ShortcutKeyDisplayString = Nothing
        '
        'Hshortcut
        '
        Me.Hshortcut.AccessibleDescription = Nothing
        Me.Hshortcut.AccessibleName = Nothing
        resources.ApplyResources(Me.Hshortcut, "Hshortcut")
        Me.Hshortcut.BackgroundImage = Nothing
        Me.Hshortcut.Name = "Hshortcut"
        Me.Hshortcut.ShortcutKeyDisplayString = Nothing
        '
        'Pshortcut
        '
        Me.Pshortcut.AccessibleDescription = Nothing
        Me.Pshortcut.AccessibleName = Nothing
        resources.ApplyResources(Me.Pshortcut, "Pshortcut")
        Me.Pshortcut.BackgroundImage = Nothing
        Me.Pshortcut.Name = "Pshortcut"
        Me.Pshortcut.ShortcutKeyDisplayString = Nothing
        '
        'SaveFileDialog1
        '
        resources.ApplyResources(Me.SaveFileDialog1, "SaveFileDialog1")
        '
        'OpenFileDialog1
        '
        resources.ApplyResources(Me.OpenFileDialog1, "OpenFileDialog1")
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AccessibleDescription = Nothing
        Me.PrintPreviewDialog1.AccessibleName = Nothing
        resources.ApplyResources(Me.PrintPreviewDialog1, "PrintPreviewDialog1")
        Me.PrintPreviewDialog1.BackgroundImage = Nothing
        Me.PrintPreviewDialog1.Font = Nothing
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.ToolTip1.SetToolTip(Me.PrintPreviewDialog1, resources.GetString("PrintPreviewDialog1.ToolTip"))
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.AccessibleDescription = Nothing
        Me.ContextMenuStrip1.AccessibleName = Nothing
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        Me.ContextMenuStrip1.BackgroundImage = Nothing
        Me.ContextMenuStrip1.Font = Nothing
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Item_New, Me.Item_Duplicate, Me.ToolStripSeparator1, Me.Item_Close, Me.Item_CloseAll})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowCheckMargin = True
        Me.ToolTip1.SetToolTip(Me.ContextMenuStrip1, resources.GetString("ContextMenuStrip1.ToolTip"))
        '
        'Item_New
        '
        Me.Item_New.AccessibleDescription = Nothing
        Me.Item_New.AccessibleName = Nothing
        resources.ApplyResources(Me.Item_New, "Item_New")
        Me.Item_New.BackgroundImage = Nothing
        Me.Item_New.Image = My.Resources.Resources.nouveau
        Me.Item_New.Name = "Item_New"
        Me.Item_New.ShortcutKeyDisplayString = Nothing
        '
        'Item_Duplicate
        '
        Me.Item_Duplicate.AccessibleDescription = Nothing
        Me.Item_Duplicate.AccessibleName = Nothing
        resources.ApplyResources(Me.Item_Duplicate, "Item_Duplicate")
        Me.Item_Duplicate.BackgroundImage = Nothing
        Me.Item_Duplicate.Name = "Item_Duplicate"
        Me.Item_Duplicate.ShortcutKeyDisplayString = Nothing
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.AccessibleDescription = Nothing
        Me.ToolStripSeparator1.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'Item_Close
        '
        Me.Item_Close.AccessibleDescription = Nothing
        Me.Item_Close.AccessibleName = Nothing
        resources.ApplyResources(Me.Item_Close, "Item_Close")
        Me.Item_Close.BackgroundImage = Nothing
        Me.Item_Close.Image = My.Resources.Resources.effacer
        Me.Item_Close.Name = "Item_Close"
        Me.Item_Close.ShortcutKeyDisplayString = Nothing
        '
        'Item_CloseAll
        '
        Me.Item_CloseAll.AccessibleDescription = Nothing
        Me.Item_CloseAll.AccessibleName = Nothing
        resources.ApplyResources(Me.Item_CloseAll, "Item_CloseAll")
        Me.Item_CloseAll.BackgroundImage = Nothing
        Me.Item_CloseAll.Image = My.Resources.Resources.supprimer
        Me.Item_CloseAll.Name = "Item_CloseAll"
        Me.Item_CloseAll.ShortcutKeyDisplayString = Nothing
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.AccessibleDescription = Nothing
        Me.ContextMenuStrip2.AccessibleName = Nothing
        resources.ApplyResources(Me.ContextMenuStrip2, "ContextMenuStrip2")
        Me.ContextMenuStrip2.BackgroundImage = Nothing
        Me.ContextMenuStrip2.Font = Nothing
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Item_Cut, Me.Item_Copy, Me.Item_Paste, Me.ToolStripSeparator2, Me.Item_UpperCase, Me.Item_LowerCase})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ToolTip1.SetToolTip(Me.ContextMenuStrip2, resources.GetString("ContextMenuStrip2.ToolTip"))
        '
        'Item_Cut
        '
        Me.Item_Cut.AccessibleDescription = Nothing
        Me.Item_Cut.AccessibleName = Nothing
        resources.ApplyResources(Me.Item_Cut, "Item_Cut")
        Me.Item_Cut.BackgroundImage = Nothing
        Me.Item_Cut.Image = My.Resources.Resources.couper
        Me.Item_Cut.Name = "Item_Cut"
        Me.Item_Cut.ShortcutKeyDisplayString = Nothing
        '
        'Item_Copy
        '
        Me.Item_Copy.AccessibleDescription = Nothing
        Me.Item_Copy.AccessibleName = Nothing
        resources.ApplyResources(Me.Item_Copy, "Item_Copy")
        Me.Item_Copy.BackgroundImage = Nothing
        Me.Item_Copy.Image = My.Resources.Resources.copy
        Me.Item_Copy.Name = "Item_Copy"
        Me.Item_Copy.ShortcutKeyDisplayString = Nothing
        '
        'Item_Paste
        '
        Me.Item_Paste.AccessibleDescription = Nothing
        Me.Item_Paste.AccessibleName = Nothing
        resources.ApplyResources(Me.Item_Paste, "Item_Paste")
        Me.Item_Paste.BackgroundImage = Nothing
        Me.Item_Paste.Image = My.Resources.Resources.coller
        Me.Item_Paste.Name = "Item_Paste"
        Me.Item_Paste.ShortcutKeyDisplayString = Nothing
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.AccessibleDescription = Nothing
        Me.ToolStripSeparator2.AccessibleName = Nothing
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'Item_UpperCase
        '
        Me.Item_UpperCase.AccessibleDescription = Nothing
        Me.Item_UpperCase.AccessibleName = Nothing
        resources.ApplyResources(Me.Item_UpperCase, "Item_UpperCase")
        Me.Item_UpperCase.BackgroundImage = Nothing
        Me.Item_UpperCase.Name = "Item_UpperCase"
        Me.Item_UpperCase.ShortcutKeyDisplayString = Nothing
        '
        'Item_LowerCase
        '
        Me.Item_LowerCase.AccessibleDescription = Nothing
        Me.Item_LowerCase.AccessibleName = Nothing
        resources.ApplyResources(Me.Item_LowerCase, "Item_LowerCase")
        Me.Item_LowerCase.BackgroundImage = Nothing
        Me.Item_LowerCase.Name = "Item_LowerCase"
        Me.Item_LowerCase.ShortcutKeyDisplayString = Nothing
        '
        'Notepad
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.Ribbon_Tab)
        Me.Controls.Add(Me.Ribbon_Options)
        Me.Font = Nothing
        Me.Name = "Notepad"
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.Ribbon_Options.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.RibbonGroup1.ResumeLayout(False)
        Me.RibbonGroup5.ResumeLayout(False)
        CType(Me.btn_puces, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btn_aligngauche, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btn_centre, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Suivant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btn_aligndroite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Annuler, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RibbonGroup7.ResumeLayout(False)
        Me.RibbonGroup8.ResumeLayout(False)
        CType(Me.Couper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Copier, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RibbonGroup3.ResumeLayout(False)
        CType(Me.btn_barré, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btn_souligné, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btn_italique, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btn_gras, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.RibbonGroup4.ResumeLayout(False)
        Me.RibbonGroup2.ResumeLayout(False)
        CType(Me.btn_default, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btn_gris, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btn_bleu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Ribbon_Tab.ResumeLayout(False)
        Me.nbonglets.ResumeLayout(False)
        Me.nbonglets.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
