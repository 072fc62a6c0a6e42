<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MDIParent1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIParent1))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyMassSpectrumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyMassSpectrumWithoutTheNameOfTheSubstanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopyMassSpectrumDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyTableOfMolecularIsotopePeaksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyTableOfParentPeakPossibleFormulasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyPossibleFormulasAndFragmentFormulasFromParentPeakForAllOtherPeaksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopyGraphOfAtomicIsotopePeaksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.PasteFormulaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteFormulaFromTheSpectrumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LargerGraphOfAtomicIsotopePeaksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormColorsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Form4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChemicalInformationAboutExamplesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ElementsTableToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Form11ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HowToInstallIniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.APIDrawingModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VBDrawingModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.IsotAPIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IsotVBDrawingModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.DomainUpDown1 = New System.Windows.Forms.DomainUpDown()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ShowCalculatedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.EditMenu, Me.ToolStripMenuItem3, Me.HelpMenu, Me.ModeToolStripMenuItem})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1029, 24)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenToolStripMenuItem, Me.ToolStripMenuItem6, Me.ToolStripSeparator5, Me.ToolStripMenuItem7, Me.ToolStripMenuItem4, Me.ToolStripSeparator3, Me.ExitToolStripMenuItem})
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(37, 20)
        Me.FileMenu.Text = "&File"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = CType(resources.GetObject("OpenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.OpenToolStripMenuItem.Text = "&Open Mass Spectrum (*.txt)"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Image = My.Resources.Resources.openHS
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(219, 22)
        Me.ToolStripMenuItem6.Text = "Open &Example Spectrum"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(216, 6)
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(219, 22)
        Me.ToolStripMenuItem7.Text = "Show Hidden Menu Items"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(219, 22)
        Me.ToolStripMenuItem4.Text = "&Show Splash Screen"
        Me.ToolStripMenuItem4.Visible = False
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(216, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'EditMenu
        '
        Me.EditMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyMassSpectrumToolStripMenuItem, Me.CopyMassSpectrumWithoutTheNameOfTheSubstanceToolStripMenuItem, Me.ToolStripMenuItem1, Me.CopyMassSpectrumDataToolStripMenuItem, Me.CopyTableOfMolecularIsotopePeaksToolStripMenuItem, Me.CopyTableOfParentPeakPossibleFormulasToolStripMenuItem, Me.CopyPossibleFormulasAndFragmentFormulasFromParentPeakForAllOtherPeaksToolStripMenuItem, Me.ToolStripMenuItem2, Me.CopyGraphOfAtomicIsotopePeaksToolStripMenuItem, Me.ToolStripMenuItem5, Me.PasteFormulaToolStripMenuItem, Me.DeleteFormulaFromTheSpectrumToolStripMenuItem})
        Me.EditMenu.Name = "EditMenu"
        Me.EditMenu.Size = New System.Drawing.Size(39, 20)
        Me.EditMenu.Text = "&Edit"
        '
        'CopyMassSpectrumToolStripMenuItem
        '
        Me.CopyMassSpectrumToolStripMenuItem.Image = My.Resources.Resources.CopyHS
        Me.CopyMassSpectrumToolStripMenuItem.Name = "CopyMassSpectrumToolStripMenuItem"
        Me.CopyMassSpectrumToolStripMenuItem.Size = New System.Drawing.Size(596, 22)
        Me.CopyMassSpectrumToolStripMenuItem.Text = "Copy Mass Spectrum (&Picture)"
        '
        'CopyMassSpectrumWithoutTheNameOfTheSubstanceToolStripMenuItem
        '
        Me.CopyMassSpectrumWithoutTheNameOfTheSubstanceToolStripMenuItem.Image = My.Resources.Resources.CopyHS
        Me.CopyMassSpectrumWithoutTheNameOfTheSubstanceToolStripMenuItem.Name = "CopyMassSpectrumWithoutTheNameOfTheSubstanceToolStripMenuItem"
        Me.CopyMassSpectrumWithoutTheNameOfTheSubstanceToolStripMenuItem.Size = New System.Drawing.Size(596, 22)
        Me.CopyMassSpectrumWithoutTheNameOfTheSubstanceToolStripMenuItem.Text = "Copy Mass Spectrum (Picture) Without The &Name Of The Substance (And Without The" & _
    " Formula)"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(593, 6)
        '
        'CopyMassSpectrumDataToolStripMenuItem
        '
        Me.CopyMassSpectrumDataToolStripMenuItem.Image = My.Resources.Resources.CopyHS
        Me.CopyMassSpectrumDataToolStripMenuItem.Name = "CopyMassSpectrumDataToolStripMenuItem"
        Me.CopyMassSpectrumDataToolStripMenuItem.Size = New System.Drawing.Size(596, 22)
        Me.CopyMassSpectrumDataToolStripMenuItem.Text = "Copy Mass Spectrum &Data"
        '
        'CopyTableOfMolecularIsotopePeaksToolStripMenuItem
        '
        Me.CopyTableOfMolecularIsotopePeaksToolStripMenuItem.Image = My.Resources.Resources.CopyHS
        Me.CopyTableOfMolecularIsotopePeaksToolStripMenuItem.Name = "CopyTableOfMolecularIsotopePeaksToolStripMenuItem"
        Me.CopyTableOfMolecularIsotopePeaksToolStripMenuItem.Size = New System.Drawing.Size(596, 22)
        Me.CopyTableOfMolecularIsotopePeaksToolStripMenuItem.Text = "Copy Table Of ""&Molecular Isotope Peaks"""
        '
        'CopyTableOfParentPeakPossibleFormulasToolStripMenuItem
        '
        Me.CopyTableOfParentPeakPossibleFormulasToolStripMenuItem.Image = My.Resources.Resources.CopyHS
        Me.CopyTableOfParentPeakPossibleFormulasToolStripMenuItem.Name = "CopyTableOfParentPeakPossibleFormulasToolStripMenuItem"
        Me.CopyTableOfParentPeakPossibleFormulasToolStripMenuItem.Size = New System.Drawing.Size(596, 22)
        Me.CopyTableOfParentPeakPossibleFormulasToolStripMenuItem.Text = "Copy Table Of ""Pa&rent Peak Possible Formulas"""
        '
        'CopyPossibleFormulasAndFragmentFormulasFromParentPeakForAllOtherPeaksToolStripMenuItem
        '
        Me.CopyPossibleFormulasAndFragmentFormulasFromParentPeakForAllOtherPeaksToolStripMenuItem.Image = My.Resources.Resources.CopyHS
        Me.CopyPossibleFormulasAndFragmentFormulasFromParentPeakForAllOtherPeaksToolStripMenuItem.Name = "CopyPossibleFormulasAndFragmentFormulasFromParentPeakForAllOtherPeaksToolStripMe" & _
    "nuItem"
        Me.CopyPossibleFormulasAndFragmentFormulasFromParentPeakForAllOtherPeaksToolStripMenuItem.Size = New System.Drawing.Size(596, 22)
        Me.CopyPossibleFormulasAndFragmentFormulasFromParentPeakForAllOtherPeaksToolStripMenuItem.Text = "Copy Table Of ""Possible &Formulas And Fragment Formulas (From Parent Pea" & _
    "k) For All Other Peaks"""
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(593, 6)
        '
        'CopyGraphOfAtomicIsotopePeaksToolStripMenuItem
        '
        Me.CopyGraphOfAtomicIsotopePeaksToolStripMenuItem.Image = My.Resources.Resources.CopyHS
        Me.CopyGraphOfAtomicIsotopePeaksToolStripMenuItem.Name = "CopyGraphOfAtomicIsotopePeaksToolStripMenuItem"
        Me.CopyGraphOfAtomicIsotopePeaksToolStripMenuItem.Size = New System.Drawing.Size(596, 22)
        Me.CopyGraphOfAtomicIsotopePeaksToolStripMenuItem.Text = "Copy Graph Of &Atomic Isotope Peaks"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(593, 6)
        '
        'PasteFormulaToolStripMenuItem
        '
        Me.PasteFormulaToolStripMenuItem.Image = My.Resources.Resources.PasteHS
        Me.PasteFormulaToolStripMenuItem.Name = "PasteFormulaToolStripMenuItem"
        Me.PasteFormulaToolStripMenuItem.Size = New System.Drawing.Size(596, 22)
        Me.PasteFormulaToolStripMenuItem.Text = "Paste Formula (As Me&tafile) On The Spectrum"
        '
        'DeleteFormulaFromTheSpectrumToolStripMenuItem
        '
        Me.DeleteFormulaFromTheSpectrumToolStripMenuItem.Image = My.Resources.Resources.Delete28
        Me.DeleteFormulaFromTheSpectrumToolStripMenuItem.Name = "DeleteFormulaFromTheSpectrumToolStripMenuItem"
        Me.DeleteFormulaFromTheSpectrumToolStripMenuItem.Size = New System.Drawing.Size(596, 22)
        Me.DeleteFormulaFromTheSpectrumToolStripMenuItem.Text = "De&lete Spectrum Formula"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LargerGraphOfAtomicIsotopePeaksToolStripMenuItem, Me.FormColorsToolStripMenuItem, Me.Form4ToolStripMenuItem, Me.ChemicalInformationAboutExamplesToolStripMenuItem, Me.ToolStripMenuItem8, Me.ElementsTableToolStripMenuItem1, Me.Form11ToolStripMenuItem, Me.ShowCalculatedToolStripMenuItem})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(44, 20)
        Me.ToolStripMenuItem3.Text = "&View"
        '
        'LargerGraphOfAtomicIsotopePeaksToolStripMenuItem
        '
        Me.LargerGraphOfAtomicIsotopePeaksToolStripMenuItem.Name = "LargerGraphOfAtomicIsotopePeaksToolStripMenuItem"
        Me.LargerGraphOfAtomicIsotopePeaksToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.LargerGraphOfAtomicIsotopePeaksToolStripMenuItem.Text = "Larger Graph Of Atomic Isotope Peaks"
        Me.LargerGraphOfAtomicIsotopePeaksToolStripMenuItem.Visible = False
        '
        'FormColorsToolStripMenuItem
        '
        Me.FormColorsToolStripMenuItem.Name = "FormColorsToolStripMenuItem"
        Me.FormColorsToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.FormColorsToolStripMenuItem.Text = "FormColors"
        Me.FormColorsToolStripMenuItem.Visible = False
        '
        'Form4ToolStripMenuItem
        '
        Me.Form4ToolStripMenuItem.Name = "Form4ToolStripMenuItem"
        Me.Form4ToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.Form4ToolStripMenuItem.Text = "Form4"
        Me.Form4ToolStripMenuItem.Visible = False
        '
        'ChemicalInformationAboutExamplesToolStripMenuItem
        '
        Me.ChemicalInformationAboutExamplesToolStripMenuItem.Name = "ChemicalInformationAboutExamplesToolStripMenuItem"
        Me.ChemicalInformationAboutExamplesToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.ChemicalInformationAboutExamplesToolStripMenuItem.Text = "Chemical Information About Examples"
        Me.ChemicalInformationAboutExamplesToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Image = My.Resources.Resources.TabelaPeriódica
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(306, 22)
        Me.ToolStripMenuItem8.Text = "Periodic Table Of Elements"
        '
        'ElementsTableToolStripMenuItem1
        '
        Me.ElementsTableToolStripMenuItem1.Image = My.Resources.Resources.TableHS
        Me.ElementsTableToolStripMenuItem1.Name = "ElementsTableToolStripMenuItem1"
        Me.ElementsTableToolStripMenuItem1.Size = New System.Drawing.Size(306, 22)
        Me.ElementsTableToolStripMenuItem1.Text = "Elements Table"
        '
        'Form11ToolStripMenuItem
        '
        Me.Form11ToolStripMenuItem.Name = "Form11ToolStripMenuItem"
        Me.Form11ToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.Form11ToolStripMenuItem.Text = "Hide Chemical Information About Examples"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.HowToInstallIniToolStripMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(44, 20)
        Me.HelpMenu.Text = "&Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.AboutToolStripMenuItem.Text = "&About ..."
        '
        'HowToInstallIniToolStripMenuItem
        '
        Me.HowToInstallIniToolStripMenuItem.Image = My.Resources.Resources.FindHS
        Me.HowToInstallIniToolStripMenuItem.Name = "HowToInstallIniToolStripMenuItem"
        Me.HowToInstallIniToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.HowToInstallIniToolStripMenuItem.Text = "How to find the MS Analyzer.exe file"
        '
        'ModeToolStripMenuItem
        '
        Me.ModeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.APIDrawingModeToolStripMenuItem, Me.VBDrawingModeToolStripMenuItem, Me.ToolStripSeparator4, Me.IsotAPIToolStripMenuItem, Me.IsotVBDrawingModeToolStripMenuItem})
        Me.ModeToolStripMenuItem.Name = "ModeToolStripMenuItem"
        Me.ModeToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.ModeToolStripMenuItem.Text = "Mode"
        Me.ModeToolStripMenuItem.Visible = False
        '
        'APIDrawingModeToolStripMenuItem
        '
        Me.APIDrawingModeToolStripMenuItem.Name = "APIDrawingModeToolStripMenuItem"
        Me.APIDrawingModeToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.APIDrawingModeToolStripMenuItem.Text = "API Drawing Mode"
        '
        'VBDrawingModeToolStripMenuItem
        '
        Me.VBDrawingModeToolStripMenuItem.Name = "VBDrawingModeToolStripMenuItem"
        Me.VBDrawingModeToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.VBDrawingModeToolStripMenuItem.Text = "VB Drawing Mode"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(189, 6)
        '
        'IsotAPIToolStripMenuItem
        '
        Me.IsotAPIToolStripMenuItem.Name = "IsotAPIToolStripMenuItem"
        Me.IsotAPIToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.IsotAPIToolStripMenuItem.Text = "IsotAPI Drawing Mode"
        '
        'IsotVBDrawingModeToolStripMenuItem
        '
        Me.IsotVBDrawingModeToolStripMenuItem.Name = "IsotVBDrawingModeToolStripMenuItem"
        Me.IsotVBDrawingModeToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.IsotVBDrawingModeToolStripMenuItem.Text = "IsotVB Drawing Mode"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton3, Me.ToolStripSeparator11, Me.ToolStripSeparator12, Me.ToolStripSeparator10, Me.ToolStripButton1, Me.ToolStripSeparator1, Me.ToolStripSeparator2, Me.ToolStripSeparator9, Me.ToolStripButton4, Me.ToolStripButton2})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(1029, 25)
        Me.ToolStrip2.TabIndex = 10
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.AutoSize = False
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.None
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(220, 22)
        Me.ToolStripButton3.Text = "ToolStripButton3"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(253, 22)
        Me.ToolStripButton1.Text = "Exit (Elements Table) Without Saving Changes"
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(122, 22)
        Me.ToolStripButton4.Text = "Copy Elements Table"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(181, 22)
        Me.ToolStripButton2.Text = "Save Changes to Elements Table"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'DomainUpDown1
        '
        Me.DomainUpDown1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.DomainUpDown1.Items.Add("± 0,5 amu")
        Me.DomainUpDown1.Items.Add("± 0,05 amu")
        Me.DomainUpDown1.Items.Add("± 0,005 amu")
        Me.DomainUpDown1.Items.Add("± 0,0005 amu")
        Me.DomainUpDown1.Items.Add("± 0,00005 amu")
        Me.DomainUpDown1.Items.Add("± 0,000005 amu")
        Me.DomainUpDown1.Location = New System.Drawing.Point(499, 2)
        Me.DomainUpDown1.Name = "DomainUpDown1"
        Me.DomainUpDown1.ReadOnly = True
        Me.DomainUpDown1.Size = New System.Drawing.Size(100, 20)
        Me.DomainUpDown1.TabIndex = 15
        Me.DomainUpDown1.Text = "DomainUpDown1"
        '
        'ComboBox1
        '
        Me.ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Cambria", "Calibri", "Consolas", "Candara", "Cambria Math", "Lucida Sans Unicode"})
        Me.ComboBox1.Location = New System.Drawing.Point(864, 26)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(163, 21)
        Me.ComboBox1.TabIndex = 19
        Me.ComboBox1.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(721, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Label1"
        Me.Label1.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(854, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Label2"
        Me.Label2.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(400, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(99, 13)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Precision Required:"
        '
        'ShowCalculatedToolStripMenuItem
        '
        Me.ShowCalculatedToolStripMenuItem.Name = "ShowCalculatedToolStripMenuItem"
        Me.ShowCalculatedToolStripMenuItem.Size = New System.Drawing.Size(306, 22)
        Me.ShowCalculatedToolStripMenuItem.Text = "Show Calculated Possible Formulas For ..."
        Me.ShowCalculatedToolStripMenuItem.Visible = False
        '
        'MDIParent1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1029, 453)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.DomainUpDown1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.MenuStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "MDIParent1"
        Me.Text = "MDIParent1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents EditMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents APIDrawingModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VBDrawingModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyMassSpectrumToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyMassSpectrumWithoutTheNameOfTheSubstanceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DomainUpDown1 As System.Windows.Forms.DomainUpDown
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopyMassSpectrumDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyTableOfMolecularIsotopePeaksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyTableOfParentPeakPossibleFormulasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyPossibleFormulasAndFragmentFormulasFromParentPeakForAllOtherPeaksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IsotAPIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents IsotVBDrawingModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LargerGraphOfAtomicIsotopePeaksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyGraphOfAtomicIsotopePeaksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormColorsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Form4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HowToInstallIniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChemicalInformationAboutExamplesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PasteFormulaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Form11ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ElementsTableToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteFormulaFromTheSpectrumToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ShowCalculatedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
