<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Djelatnik_OPCIJE_NACINI_PLACANJA
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim ScrollBarLook1 As Infragistics.Win.UltraWinScrollBar.ScrollBarLook = New Infragistics.Win.UltraWinScrollBar.ScrollBarLook()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Djelatnik_OPCIJE_NACINI_PLACANJA))
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.UltraGrid_PaymentType = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.lab_F_options_1 = New System.Windows.Forms.Label()
        Me.lab_F_options_2 = New System.Windows.Forms.Label()
        Me.lab_F_options_4 = New System.Windows.Forms.Label()
        Me.UltraButton_Odaberi = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Odaberi_R1_TVRTKA = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.lab_F_options_3 = New System.Windows.Forms.Label()
        Me.UltraButton_Odaberi_R1_OSOBA = New Infragistics.Win.Misc.UltraButton()
        CType(Me.UltraGrid_PaymentType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'UltraGrid_PaymentType
        '
        Me.UltraGrid_PaymentType.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance1.BackColor = System.Drawing.Color.Black
        Me.UltraGrid_PaymentType.DisplayLayout.Appearance = Appearance1
        Me.UltraGrid_PaymentType.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.UltraGrid_PaymentType.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.UltraGrid_PaymentType.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.UltraGrid_PaymentType.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.UltraGrid_PaymentType.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Appearance11.BackColor = System.Drawing.Color.Transparent
        Me.UltraGrid_PaymentType.DisplayLayout.Override.CardAreaAppearance = Appearance11
        Me.UltraGrid_PaymentType.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.ThemedElementAlpha = Infragistics.Win.Alpha.Opaque
        Me.UltraGrid_PaymentType.DisplayLayout.Override.HeaderAppearance = Appearance21
        Me.UltraGrid_PaymentType.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.UltraGrid_PaymentType.DisplayLayout.Override.RowSizing = Infragistics.Win.UltraWinGrid.RowSizing.Fixed
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Me.UltraGrid_PaymentType.DisplayLayout.Override.SelectedRowAppearance = Appearance6
        Me.UltraGrid_PaymentType.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_PaymentType.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.UltraGrid_PaymentType.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Appearance2.BackColor = System.Drawing.Color.Black
        ScrollBarLook1.Appearance = Appearance2
        Me.UltraGrid_PaymentType.DisplayLayout.ScrollBarLook = ScrollBarLook1
        Me.UltraGrid_PaymentType.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToLastItem
        Me.UltraGrid_PaymentType.Font = New System.Drawing.Font("Tahoma", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraGrid_PaymentType.Location = New System.Drawing.Point(0, 0)
        Me.UltraGrid_PaymentType.Name = "UltraGrid_PaymentType"
        Me.UltraGrid_PaymentType.Size = New System.Drawing.Size(400, 282)
        Me.UltraGrid_PaymentType.TabIndex = 0
        Me.UltraGrid_PaymentType.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lab_F_options_1
        '
        Me.lab_F_options_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options_1.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options_1.Location = New System.Drawing.Point(0, 405)
        Me.lab_F_options_1.Name = "lab_F_options_1"
        Me.lab_F_options_1.Size = New System.Drawing.Size(400, 26)
        Me.lab_F_options_1.TabIndex = 2
        Me.lab_F_options_1.Text = "x ENTER - Odaberi"
        Me.lab_F_options_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_F_options_2
        '
        Me.lab_F_options_2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options_2.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options_2.Location = New System.Drawing.Point(0, 431)
        Me.lab_F_options_2.Name = "lab_F_options_2"
        Me.lab_F_options_2.Size = New System.Drawing.Size(400, 26)
        Me.lab_F_options_2.TabIndex = 3
        Me.lab_F_options_2.Text = "x ENTER - Odaberi (R1)"
        Me.lab_F_options_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lab_F_options_4
        '
        Me.lab_F_options_4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options_4.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options_4.Location = New System.Drawing.Point(0, 483)
        Me.lab_F_options_4.Name = "lab_F_options_4"
        Me.lab_F_options_4.Size = New System.Drawing.Size(400, 26)
        Me.lab_F_options_4.TabIndex = 4
        Me.lab_F_options_4.Text = "x ESC - Odustani"
        Me.lab_F_options_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_Odaberi
        '
        Me.UltraButton_Odaberi.AcceptsFocus = False
        Me.UltraButton_Odaberi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.FontData.BoldAsString = "False"
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Odaberi.Appearance = Appearance3
        Me.UltraButton_Odaberi.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Odaberi.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_Odaberi.Location = New System.Drawing.Point(0, 285)
        Me.UltraButton_Odaberi.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Odaberi.Name = "UltraButton_Odaberi"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Odaberi.PressedAppearance = Appearance4
        Me.UltraButton_Odaberi.Size = New System.Drawing.Size(400, 56)
        Me.UltraButton_Odaberi.TabIndex = 0
        Me.UltraButton_Odaberi.Text = "x Odaberi"
        Me.UltraButton_Odaberi.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Odaberi_R1_TVRTKA
        '
        Me.UltraButton_Odaberi_R1_TVRTKA.AcceptsFocus = False
        Me.UltraButton_Odaberi_R1_TVRTKA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.FontData.BoldAsString = "False"
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Odaberi_R1_TVRTKA.Appearance = Appearance5
        Me.UltraButton_Odaberi_R1_TVRTKA.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Odaberi_R1_TVRTKA.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_Odaberi_R1_TVRTKA.Location = New System.Drawing.Point(0, 341)
        Me.UltraButton_Odaberi_R1_TVRTKA.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Odaberi_R1_TVRTKA.Name = "UltraButton_Odaberi_R1_TVRTKA"
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Odaberi_R1_TVRTKA.PressedAppearance = Appearance7
        Me.UltraButton_Odaberi_R1_TVRTKA.Size = New System.Drawing.Size(400, 56)
        Me.UltraButton_Odaberi_R1_TVRTKA.TabIndex = 1
        Me.UltraButton_Odaberi_R1_TVRTKA.Text = "x Odaberi (R1 TVRTKA)"
        Me.UltraButton_Odaberi_R1_TVRTKA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Me.UltraButton_Cancel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance8.FontData.BoldAsString = "True"
        Appearance8.Image = CType(resources.GetObject("Appearance10.Image"), Object)
        Appearance8.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance8
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(0, 453)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance9
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(400, 56)
        Me.UltraButton_Cancel.TabIndex = 5
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'PanelMain
        '
        Me.PanelMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelMain.BackColor = System.Drawing.Color.Black
        Me.PanelMain.Controls.Add(Me.UltraGrid_PaymentType)
        Me.PanelMain.Location = New System.Drawing.Point(0, 0)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Size = New System.Drawing.Size(401, 402)
        Me.PanelMain.TabIndex = 8
        '
        'lab_F_options_3
        '
        Me.lab_F_options_3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lab_F_options_3.ForeColor = System.Drawing.Color.Gold
        Me.lab_F_options_3.Location = New System.Drawing.Point(0, 457)
        Me.lab_F_options_3.Name = "lab_F_options_3"
        Me.lab_F_options_3.Size = New System.Drawing.Size(400, 26)
        Me.lab_F_options_3.TabIndex = 9
        Me.lab_F_options_3.Text = "x ENTER - Odaberi (R1)"
        Me.lab_F_options_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_Odaberi_R1_OSOBA
        '
        Me.UltraButton_Odaberi_R1_OSOBA.AcceptsFocus = False
        Me.UltraButton_Odaberi_R1_OSOBA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance10.FontData.BoldAsString = "False"
        Appearance10.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Odaberi_R1_OSOBA.Appearance = Appearance10
        Me.UltraButton_Odaberi_R1_OSOBA.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Odaberi_R1_OSOBA.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_Odaberi_R1_OSOBA.Location = New System.Drawing.Point(0, 397)
        Me.UltraButton_Odaberi_R1_OSOBA.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Odaberi_R1_OSOBA.Name = "UltraButton_Odaberi_R1_OSOBA"
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Odaberi_R1_OSOBA.PressedAppearance = Appearance12
        Me.UltraButton_Odaberi_R1_OSOBA.Size = New System.Drawing.Size(400, 56)
        Me.UltraButton_Odaberi_R1_OSOBA.TabIndex = 10
        Me.UltraButton_Odaberi_R1_OSOBA.Text = "x Odaberi (R1 OSOBA)"
        Me.UltraButton_Odaberi_R1_OSOBA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_Djelatnik_OPCIJE_NACINI_PLACANJA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(400, 510)
        Me.Controls.Add(Me.UltraButton_Odaberi)
        Me.Controls.Add(Me.UltraButton_Odaberi_R1_TVRTKA)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.UltraButton_Odaberi_R1_OSOBA)
        Me.Controls.Add(Me.PanelMain)
        Me.Controls.Add(Me.lab_F_options_1)
        Me.Controls.Add(Me.lab_F_options_2)
        Me.Controls.Add(Me.lab_F_options_3)
        Me.Controls.Add(Me.lab_F_options_4)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Djelatnik_OPCIJE_NACINI_PLACANJA"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_PaymentType"
        CType(Me.UltraGrid_PaymentType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lab_F_options_1 As System.Windows.Forms.Label
    Friend WithEvents lab_F_options_2 As System.Windows.Forms.Label
    Friend WithEvents lab_F_options_4 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Odaberi As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Odaberi_R1_TVRTKA As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents PanelMain As System.Windows.Forms.Panel
    Private WithEvents UltraGrid_PaymentType As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents lab_F_options_3 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Odaberi_R1_OSOBA As Infragistics.Win.Misc.UltraButton
End Class
