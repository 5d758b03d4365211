<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Service_Info_LICENCA_Edit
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Service_Info_LICENCA_Edit))
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.btn_skladiste_NE = New Infragistics.Win.Misc.UltraButton()
        Me.btn_skladiste_DA = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_skladiste = New System.Windows.Forms.Label()
        Me.lbl_stat_7 = New System.Windows.Forms.Label()
        Me.btn_version_TOUCH = New Infragistics.Win.Misc.UltraButton()
        Me.btn_version_PC = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_version = New System.Windows.Forms.Label()
        Me.lbl_stat_1 = New System.Windows.Forms.Label()
        Me.lbl_headline = New System.Windows.Forms.Label()
        Me.lbl_description = New System.Windows.Forms.Label()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_OK = New Infragistics.Win.Misc.UltraButton()
        Me.SuspendLayout()
        '
        'btn_skladiste_NE
        '
        Me.btn_skladiste_NE.AcceptsFocus = False
        Appearance1.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance1.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.ForeColor = System.Drawing.Color.Black
        Me.btn_skladiste_NE.Appearance = Appearance1
        Me.btn_skladiste_NE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_skladiste_NE.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_skladiste_NE.Location = New System.Drawing.Point(501, 235)
        Me.btn_skladiste_NE.Name = "btn_skladiste_NE"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_skladiste_NE.PressedAppearance = Appearance2
        Me.btn_skladiste_NE.Size = New System.Drawing.Size(81, 42)
        Me.btn_skladiste_NE.TabIndex = 9
        Me.btn_skladiste_NE.Text = "NE"
        Me.btn_skladiste_NE.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_skladiste_DA
        '
        Me.btn_skladiste_DA.AcceptsFocus = False
        Appearance3.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance3.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance3.ForeColor = System.Drawing.Color.Black
        Me.btn_skladiste_DA.Appearance = Appearance3
        Me.btn_skladiste_DA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_skladiste_DA.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_skladiste_DA.Location = New System.Drawing.Point(414, 235)
        Me.btn_skladiste_DA.Name = "btn_skladiste_DA"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_skladiste_DA.PressedAppearance = Appearance4
        Me.btn_skladiste_DA.Size = New System.Drawing.Size(81, 42)
        Me.btn_skladiste_DA.TabIndex = 8
        Me.btn_skladiste_DA.Text = "DA"
        Me.btn_skladiste_DA.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_skladiste
        '
        Me.lbl_skladiste.AutoEllipsis = True
        Me.lbl_skladiste.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_skladiste.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_skladiste.Location = New System.Drawing.Point(345, 235)
        Me.lbl_skladiste.Name = "lbl_skladiste"
        Me.lbl_skladiste.Size = New System.Drawing.Size(63, 43)
        Me.lbl_skladiste.TabIndex = 7
        Me.lbl_skladiste.Text = "xDA"
        Me.lbl_skladiste.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_7
        '
        Me.lbl_stat_7.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_7.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_7.Location = New System.Drawing.Point(10, 235)
        Me.lbl_stat_7.Name = "lbl_stat_7"
        Me.lbl_stat_7.Size = New System.Drawing.Size(334, 43)
        Me.lbl_stat_7.TabIndex = 6
        Me.lbl_stat_7.Text = "Korištenje skladišta:"
        Me.lbl_stat_7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_version_TOUCH
        '
        Me.btn_version_TOUCH.AcceptsFocus = False
        Appearance5.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance5.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.ForeColor = System.Drawing.Color.Black
        Me.btn_version_TOUCH.Appearance = Appearance5
        Me.btn_version_TOUCH.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_version_TOUCH.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_version_TOUCH.Location = New System.Drawing.Point(501, 152)
        Me.btn_version_TOUCH.Name = "btn_version_TOUCH"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_version_TOUCH.PressedAppearance = Appearance6
        Me.btn_version_TOUCH.Size = New System.Drawing.Size(81, 42)
        Me.btn_version_TOUCH.TabIndex = 5
        Me.btn_version_TOUCH.Text = "Touch"
        Me.btn_version_TOUCH.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'btn_version_PC
        '
        Me.btn_version_PC.AcceptsFocus = False
        Appearance7.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance7.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.ForeColor = System.Drawing.Color.Black
        Me.btn_version_PC.Appearance = Appearance7
        Me.btn_version_PC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_version_PC.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.btn_version_PC.Location = New System.Drawing.Point(414, 152)
        Me.btn_version_PC.Name = "btn_version_PC"
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.btn_version_PC.PressedAppearance = Appearance8
        Me.btn_version_PC.Size = New System.Drawing.Size(81, 42)
        Me.btn_version_PC.TabIndex = 4
        Me.btn_version_PC.Text = "PC"
        Me.btn_version_PC.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_version
        '
        Me.lbl_version.AutoEllipsis = True
        Me.lbl_version.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_version.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_version.Location = New System.Drawing.Point(246, 152)
        Me.lbl_version.Name = "lbl_version"
        Me.lbl_version.Size = New System.Drawing.Size(144, 43)
        Me.lbl_version.TabIndex = 3
        Me.lbl_version.Text = "Touch"
        Me.lbl_version.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_1
        '
        Me.lbl_stat_1.Font = New System.Drawing.Font("Tahoma", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stat_1.Location = New System.Drawing.Point(10, 152)
        Me.lbl_stat_1.Name = "lbl_stat_1"
        Me.lbl_stat_1.Size = New System.Drawing.Size(235, 43)
        Me.lbl_stat_1.TabIndex = 2
        Me.lbl_stat_1.Text = "Verzija programa:"
        Me.lbl_stat_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_headline
        '
        Me.lbl_headline.Font = New System.Drawing.Font("Tahoma", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_headline.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_headline.Location = New System.Drawing.Point(5, 5)
        Me.lbl_headline.Name = "lbl_headline"
        Me.lbl_headline.Size = New System.Drawing.Size(582, 63)
        Me.lbl_headline.TabIndex = 0
        Me.lbl_headline.Text = "PODEŠAVANJE LICENCE"
        Me.lbl_headline.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_description
        '
        Me.lbl_description.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_description.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lbl_description.Location = New System.Drawing.Point(5, 69)
        Me.lbl_description.Name = "lbl_description"
        Me.lbl_description.Size = New System.Drawing.Size(582, 67)
        Me.lbl_description.TabIndex = 1
        Me.lbl_description.Text = "Opcija za definiranje osnovnih postavki programa bez obzira na vrijednosti koje s" &
    "u definirane BluePOS licencom."
        Me.lbl_description.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Appearance9.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance9.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.FontData.BoldAsString = "True"
        Appearance9.ForeColor = System.Drawing.Color.Black
        Appearance9.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance9
        Me.UltraButton_Cancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(402, 373)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance10
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(180, 72)
        Me.UltraButton_Cancel.TabIndex = 19
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_OK
        '
        Me.UltraButton_OK.AcceptsFocus = False
        Appearance11.BackColor = System.Drawing.Color.LightSteelBlue
        Appearance11.BackColor2 = System.Drawing.Color.SteelBlue
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.ForeColor = System.Drawing.Color.Black
        Appearance11.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        Appearance11.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_OK.Appearance = Appearance11
        Me.UltraButton_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UltraButton_OK.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_OK.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_OK.Location = New System.Drawing.Point(212, 373)
        Me.UltraButton_OK.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_OK.Name = "UltraButton_OK"
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_OK.PressedAppearance = Appearance12
        Me.UltraButton_OK.Size = New System.Drawing.Size(180, 72)
        Me.UltraButton_OK.TabIndex = 18
        Me.UltraButton_OK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'frm_Service_Info_LICENCA_Edit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(594, 455)
        Me.Controls.Add(Me.btn_skladiste_NE)
        Me.Controls.Add(Me.btn_skladiste_DA)
        Me.Controls.Add(Me.lbl_skladiste)
        Me.Controls.Add(Me.lbl_stat_7)
        Me.Controls.Add(Me.btn_version_TOUCH)
        Me.Controls.Add(Me.btn_version_PC)
        Me.Controls.Add(Me.lbl_version)
        Me.Controls.Add(Me.lbl_stat_1)
        Me.Controls.Add(Me.lbl_headline)
        Me.Controls.Add(Me.lbl_description)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.UltraButton_OK)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Service_Info_LICENCA_Edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Service_Info_LICENCA_Edit"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btn_skladiste_NE As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_skladiste_DA As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_skladiste As Label
    Friend WithEvents lbl_stat_7 As Label
    Friend WithEvents btn_version_TOUCH As Infragistics.Win.Misc.UltraButton
    Friend WithEvents btn_version_PC As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_version As Label
    Friend WithEvents lbl_stat_1 As Label
    Friend WithEvents lbl_headline As System.Windows.Forms.Label
    Friend WithEvents lbl_description As System.Windows.Forms.Label
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_OK As Infragistics.Win.Misc.UltraButton
End Class
