<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Skladiste_ZPC_Stavka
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
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Skladiste_ZPC_Stavka))
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.GroupBox_Zaduzenja = New System.Windows.Forms.GroupBox()
        Me.lblStat_6_3 = New System.Windows.Forms.Label()
        Me.lbl_zaduzenje_MPC = New System.Windows.Forms.Label()
        Me.lblStat_6_2 = New System.Windows.Forms.Label()
        Me.lbl_zaduzenje_PDV = New System.Windows.Forms.Label()
        Me.lblStat_6_1 = New System.Windows.Forms.Label()
        Me.lbl_zaduzenje_VPC = New System.Windows.Forms.Label()
        Me.UltraButton_down = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_up = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Keyboard = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_OK = New Infragistics.Win.Misc.UltraButton()
        Me.GroupBox_StareCijene = New System.Windows.Forms.GroupBox()
        Me.lbl_stara_pdv_ID = New System.Windows.Forms.Label()
        Me.lbl_stara_pdv_postotak = New System.Windows.Forms.Label()
        Me.UltraButton_stara_PDV_Clear = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_stara_PDV_Select = New Infragistics.Win.Misc.UltraButton()
        Me.lblStat_2_1 = New System.Windows.Forms.Label()
        Me.txt_stara_VPC = New System.Windows.Forms.TextBox()
        Me.txt_stara_MPC = New System.Windows.Forms.TextBox()
        Me.lblStat_2_3 = New System.Windows.Forms.Label()
        Me.lblStat_2_2 = New System.Windows.Forms.Label()
        Me.txt_stara_pdv_grupa = New System.Windows.Forms.TextBox()
        Me.lblStat_5 = New System.Windows.Forms.Label()
        Me.txt_kolicina = New System.Windows.Forms.TextBox()
        Me.lbl_F_options_1 = New System.Windows.Forms.Label()
        Me.lbl_F_options_2 = New System.Windows.Forms.Label()
        Me.GroupBox_Artikal = New System.Windows.Forms.GroupBox()
        Me.lblStat_1_3 = New System.Windows.Forms.Label()
        Me.lbl_artikal_grupa = New System.Windows.Forms.Label()
        Me.lblStat_1_1 = New System.Windows.Forms.Label()
        Me.lblStat_1_2 = New System.Windows.Forms.Label()
        Me.lbl_artikal_naziv = New System.Windows.Forms.Label()
        Me.lbl_artikal_JMJ = New System.Windows.Forms.Label()
        Me.GroupBox_NoveCijene = New System.Windows.Forms.GroupBox()
        Me.lbl_nova_pdv_ID = New System.Windows.Forms.Label()
        Me.lbl_nova_pdv_postotak = New System.Windows.Forms.Label()
        Me.UltraButton_nova_PDV_Clear = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_nova_PDV_Select = New Infragistics.Win.Misc.UltraButton()
        Me.lblStat_3_1 = New System.Windows.Forms.Label()
        Me.txt_nova_VPC = New System.Windows.Forms.TextBox()
        Me.txt_nova_MPC = New System.Windows.Forms.TextBox()
        Me.lblStat_3_3 = New System.Windows.Forms.Label()
        Me.lblStat_3_2 = New System.Windows.Forms.Label()
        Me.txt_nova_pdv_grupa = New System.Windows.Forms.TextBox()
        Me.GroupBox_Kolicina = New System.Windows.Forms.GroupBox()
        Me.GroupBox_Zaduzenja.SuspendLayout()
        Me.GroupBox_StareCijene.SuspendLayout()
        Me.GroupBox_Artikal.SuspendLayout()
        Me.GroupBox_NoveCijene.SuspendLayout()
        Me.GroupBox_Kolicina.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox_Zaduzenja
        '
        Me.GroupBox_Zaduzenja.Controls.Add(Me.lblStat_6_3)
        Me.GroupBox_Zaduzenja.Controls.Add(Me.lbl_zaduzenje_MPC)
        Me.GroupBox_Zaduzenja.Controls.Add(Me.lblStat_6_2)
        Me.GroupBox_Zaduzenja.Controls.Add(Me.lbl_zaduzenje_PDV)
        Me.GroupBox_Zaduzenja.Controls.Add(Me.lblStat_6_1)
        Me.GroupBox_Zaduzenja.Controls.Add(Me.lbl_zaduzenje_VPC)
        Me.GroupBox_Zaduzenja.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox_Zaduzenja.Location = New System.Drawing.Point(5, 466)
        Me.GroupBox_Zaduzenja.Name = "GroupBox_Zaduzenja"
        Me.GroupBox_Zaduzenja.Size = New System.Drawing.Size(477, 116)
        Me.GroupBox_Zaduzenja.TabIndex = 4
        Me.GroupBox_Zaduzenja.TabStop = False
        Me.GroupBox_Zaduzenja.Text = "x Iznosi zaduzenja"
        '
        'lblStat_6_3
        '
        Me.lblStat_6_3.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_6_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_6_3.Location = New System.Drawing.Point(10, 81)
        Me.lblStat_6_3.Name = "lblStat_6_3"
        Me.lblStat_6_3.Size = New System.Drawing.Size(158, 28)
        Me.lblStat_6_3.TabIndex = 4
        Me.lblStat_6_3.Text = "x MPC zaduzenje:"
        Me.lblStat_6_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_zaduzenje_MPC
        '
        Me.lbl_zaduzenje_MPC.AutoEllipsis = True
        Me.lbl_zaduzenje_MPC.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_zaduzenje_MPC.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_zaduzenje_MPC.Location = New System.Drawing.Point(169, 81)
        Me.lbl_zaduzenje_MPC.Name = "lbl_zaduzenje_MPC"
        Me.lbl_zaduzenje_MPC.Size = New System.Drawing.Size(146, 28)
        Me.lbl_zaduzenje_MPC.TabIndex = 5
        Me.lbl_zaduzenje_MPC.Text = "40,90"
        Me.lbl_zaduzenje_MPC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStat_6_2
        '
        Me.lblStat_6_2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_6_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_6_2.Location = New System.Drawing.Point(10, 52)
        Me.lblStat_6_2.Name = "lblStat_6_2"
        Me.lblStat_6_2.Size = New System.Drawing.Size(158, 28)
        Me.lblStat_6_2.TabIndex = 2
        Me.lblStat_6_2.Text = "x PDV zaduzenje:"
        Me.lblStat_6_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_zaduzenje_PDV
        '
        Me.lbl_zaduzenje_PDV.AutoEllipsis = True
        Me.lbl_zaduzenje_PDV.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_zaduzenje_PDV.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_zaduzenje_PDV.Location = New System.Drawing.Point(169, 52)
        Me.lbl_zaduzenje_PDV.Name = "lbl_zaduzenje_PDV"
        Me.lbl_zaduzenje_PDV.Size = New System.Drawing.Size(146, 28)
        Me.lbl_zaduzenje_PDV.TabIndex = 3
        Me.lbl_zaduzenje_PDV.Text = "40,90"
        Me.lbl_zaduzenje_PDV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStat_6_1
        '
        Me.lblStat_6_1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_6_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_6_1.Location = New System.Drawing.Point(10, 23)
        Me.lblStat_6_1.Name = "lblStat_6_1"
        Me.lblStat_6_1.Size = New System.Drawing.Size(158, 28)
        Me.lblStat_6_1.TabIndex = 0
        Me.lblStat_6_1.Text = "x VPC zaduzenje:"
        Me.lblStat_6_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_zaduzenje_VPC
        '
        Me.lbl_zaduzenje_VPC.AutoEllipsis = True
        Me.lbl_zaduzenje_VPC.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_zaduzenje_VPC.ForeColor = System.Drawing.Color.Khaki
        Me.lbl_zaduzenje_VPC.Location = New System.Drawing.Point(169, 23)
        Me.lbl_zaduzenje_VPC.Name = "lbl_zaduzenje_VPC"
        Me.lbl_zaduzenje_VPC.Size = New System.Drawing.Size(146, 28)
        Me.lbl_zaduzenje_VPC.TabIndex = 1
        Me.lbl_zaduzenje_VPC.Text = "40,90"
        Me.lbl_zaduzenje_VPC.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UltraButton_down
        '
        Me.UltraButton_down.AcceptsFocus = False
        Appearance5.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance5.ForeColor = System.Drawing.Color.Gray
        Appearance5.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance5.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_down.Appearance = Appearance5
        Me.UltraButton_down.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_down.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_down.Location = New System.Drawing.Point(104, 592)
        Me.UltraButton_down.Name = "UltraButton_down"
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_down.PressedAppearance = Appearance6
        Me.UltraButton_down.Size = New System.Drawing.Size(90, 72)
        Me.UltraButton_down.TabIndex = 8
        Me.UltraButton_down.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_up
        '
        Me.UltraButton_up.AcceptsFocus = False
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance7.ForeColor = System.Drawing.Color.Gray
        Appearance7.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_up.Appearance = Appearance7
        Me.UltraButton_up.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_up.ImageSize = New System.Drawing.Size(32, 32)
        Me.UltraButton_up.Location = New System.Drawing.Point(200, 592)
        Me.UltraButton_up.Name = "UltraButton_up"
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_up.PressedAppearance = Appearance8
        Me.UltraButton_up.Size = New System.Drawing.Size(90, 72)
        Me.UltraButton_up.TabIndex = 9
        Me.UltraButton_up.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Keyboard
        '
        Me.UltraButton_Keyboard.AcceptsFocus = False
        Appearance9.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance9.ForeColor = System.Drawing.Color.Gray
        Appearance9.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        Appearance9.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Keyboard.Appearance = Appearance9
        Me.UltraButton_Keyboard.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Keyboard.ImageSize = New System.Drawing.Size(64, 64)
        Me.UltraButton_Keyboard.Location = New System.Drawing.Point(8, 592)
        Me.UltraButton_Keyboard.Name = "UltraButton_Keyboard"
        Appearance10.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Keyboard.PressedAppearance = Appearance10
        Me.UltraButton_Keyboard.ShowOutline = False
        Me.UltraButton_Keyboard.Size = New System.Drawing.Size(90, 72)
        Me.UltraButton_Keyboard.TabIndex = 7
        Me.UltraButton_Keyboard.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_Cancel
        '
        Me.UltraButton_Cancel.AcceptsFocus = False
        Appearance11.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance11.FontData.BoldAsString = "True"
        Appearance11.ForeColor = System.Drawing.Color.White
        Appearance11.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        Appearance11.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance11.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_Cancel.Appearance = Appearance11
        Me.UltraButton_Cancel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_Cancel.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(392, 592)
        Me.UltraButton_Cancel.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance12.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance12
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(90, 72)
        Me.UltraButton_Cancel.TabIndex = 11
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_OK
        '
        Me.UltraButton_OK.AcceptsFocus = False
        Appearance13.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance13.FontData.BoldAsString = "True"
        Appearance13.ForeColor = System.Drawing.Color.White
        Appearance13.Image = CType(resources.GetObject("Appearance13.Image"), Object)
        Appearance13.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance13.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_OK.Appearance = Appearance13
        Me.UltraButton_OK.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_OK.ImageSize = New System.Drawing.Size(48, 48)
        Me.UltraButton_OK.Location = New System.Drawing.Point(296, 592)
        Me.UltraButton_OK.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_OK.Name = "UltraButton_OK"
        Appearance14.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_OK.PressedAppearance = Appearance14
        Me.UltraButton_OK.Size = New System.Drawing.Size(90, 72)
        Me.UltraButton_OK.TabIndex = 10
        Me.UltraButton_OK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'GroupBox_StareCijene
        '
        Me.GroupBox_StareCijene.Controls.Add(Me.lbl_stara_pdv_ID)
        Me.GroupBox_StareCijene.Controls.Add(Me.lbl_stara_pdv_postotak)
        Me.GroupBox_StareCijene.Controls.Add(Me.UltraButton_stara_PDV_Clear)
        Me.GroupBox_StareCijene.Controls.Add(Me.UltraButton_stara_PDV_Select)
        Me.GroupBox_StareCijene.Controls.Add(Me.lblStat_2_1)
        Me.GroupBox_StareCijene.Controls.Add(Me.txt_stara_VPC)
        Me.GroupBox_StareCijene.Controls.Add(Me.txt_stara_MPC)
        Me.GroupBox_StareCijene.Controls.Add(Me.lblStat_2_3)
        Me.GroupBox_StareCijene.Controls.Add(Me.lblStat_2_2)
        Me.GroupBox_StareCijene.Controls.Add(Me.txt_stara_pdv_grupa)
        Me.GroupBox_StareCijene.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox_StareCijene.Location = New System.Drawing.Point(5, 124)
        Me.GroupBox_StareCijene.Name = "GroupBox_StareCijene"
        Me.GroupBox_StareCijene.Size = New System.Drawing.Size(477, 132)
        Me.GroupBox_StareCijene.TabIndex = 1
        Me.GroupBox_StareCijene.TabStop = False
        Me.GroupBox_StareCijene.Text = "x Stare cijene"
        '
        'lbl_stara_pdv_ID
        '
        Me.lbl_stara_pdv_ID.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stara_pdv_ID.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stara_pdv_ID.Location = New System.Drawing.Point(410, 81)
        Me.lbl_stara_pdv_ID.Name = "lbl_stara_pdv_ID"
        Me.lbl_stara_pdv_ID.Size = New System.Drawing.Size(30, 15)
        Me.lbl_stara_pdv_ID.TabIndex = 8
        Me.lbl_stara_pdv_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_stara_pdv_ID.Visible = False
        '
        'lbl_stara_pdv_postotak
        '
        Me.lbl_stara_pdv_postotak.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stara_pdv_postotak.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_stara_pdv_postotak.Location = New System.Drawing.Point(441, 81)
        Me.lbl_stara_pdv_postotak.Name = "lbl_stara_pdv_postotak"
        Me.lbl_stara_pdv_postotak.Size = New System.Drawing.Size(30, 15)
        Me.lbl_stara_pdv_postotak.TabIndex = 9
        Me.lbl_stara_pdv_postotak.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_stara_pdv_postotak.Visible = False
        '
        'UltraButton_stara_PDV_Clear
        '
        Me.UltraButton_stara_PDV_Clear.AcceptsFocus = False
        Appearance19.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance19.FontData.BoldAsString = "True"
        Appearance19.ForeColor = System.Drawing.Color.White
        Appearance19.Image = CType(resources.GetObject("Appearance19.Image"), Object)
        Appearance19.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance19.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_stara_PDV_Clear.Appearance = Appearance19
        Me.UltraButton_stara_PDV_Clear.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_stara_PDV_Clear.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_stara_PDV_Clear.Location = New System.Drawing.Point(406, 21)
        Me.UltraButton_stara_PDV_Clear.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_stara_PDV_Clear.Name = "UltraButton_stara_PDV_Clear"
        Appearance20.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_stara_PDV_Clear.PressedAppearance = Appearance20
        Me.UltraButton_stara_PDV_Clear.Size = New System.Drawing.Size(63, 33)
        Me.UltraButton_stara_PDV_Clear.TabIndex = 3
        Me.UltraButton_stara_PDV_Clear.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_stara_PDV_Select
        '
        Me.UltraButton_stara_PDV_Select.AcceptsFocus = False
        Appearance21.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance21.FontData.BoldAsString = "True"
        Appearance21.ForeColor = System.Drawing.Color.White
        Appearance21.Image = CType(resources.GetObject("Appearance21.Image"), Object)
        Appearance21.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance21.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_stara_PDV_Select.Appearance = Appearance21
        Me.UltraButton_stara_PDV_Select.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_stara_PDV_Select.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_stara_PDV_Select.Location = New System.Drawing.Point(337, 21)
        Me.UltraButton_stara_PDV_Select.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_stara_PDV_Select.Name = "UltraButton_stara_PDV_Select"
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_stara_PDV_Select.PressedAppearance = Appearance22
        Me.UltraButton_stara_PDV_Select.Size = New System.Drawing.Size(63, 33)
        Me.UltraButton_stara_PDV_Select.TabIndex = 2
        Me.UltraButton_stara_PDV_Select.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblStat_2_1
        '
        Me.lblStat_2_1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_2_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_2_1.Location = New System.Drawing.Point(10, 23)
        Me.lblStat_2_1.Name = "lblStat_2_1"
        Me.lblStat_2_1.Size = New System.Drawing.Size(123, 28)
        Me.lblStat_2_1.TabIndex = 0
        Me.lblStat_2_1.Text = "x pdv grupa:"
        Me.lblStat_2_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_stara_VPC
        '
        Me.txt_stara_VPC.BackColor = System.Drawing.Color.White
        Me.txt_stara_VPC.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_stara_VPC.ForeColor = System.Drawing.Color.Black
        Me.txt_stara_VPC.Location = New System.Drawing.Point(136, 57)
        Me.txt_stara_VPC.MaxLength = 30
        Me.txt_stara_VPC.Name = "txt_stara_VPC"
        Me.txt_stara_VPC.Size = New System.Drawing.Size(142, 30)
        Me.txt_stara_VPC.TabIndex = 5
        Me.txt_stara_VPC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_stara_MPC
        '
        Me.txt_stara_MPC.BackColor = System.Drawing.Color.White
        Me.txt_stara_MPC.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_stara_MPC.ForeColor = System.Drawing.Color.Black
        Me.txt_stara_MPC.Location = New System.Drawing.Point(136, 93)
        Me.txt_stara_MPC.MaxLength = 30
        Me.txt_stara_MPC.Name = "txt_stara_MPC"
        Me.txt_stara_MPC.Size = New System.Drawing.Size(142, 30)
        Me.txt_stara_MPC.TabIndex = 7
        Me.txt_stara_MPC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblStat_2_3
        '
        Me.lblStat_2_3.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_2_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_2_3.Location = New System.Drawing.Point(9, 93)
        Me.lblStat_2_3.Name = "lblStat_2_3"
        Me.lblStat_2_3.Size = New System.Drawing.Size(123, 28)
        Me.lblStat_2_3.TabIndex = 6
        Me.lblStat_2_3.Text = "x MPC:"
        Me.lblStat_2_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStat_2_2
        '
        Me.lblStat_2_2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_2_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_2_2.Location = New System.Drawing.Point(10, 57)
        Me.lblStat_2_2.Name = "lblStat_2_2"
        Me.lblStat_2_2.Size = New System.Drawing.Size(123, 28)
        Me.lblStat_2_2.TabIndex = 4
        Me.lblStat_2_2.Text = "x VPC:"
        Me.lblStat_2_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_stara_pdv_grupa
        '
        Me.txt_stara_pdv_grupa.BackColor = System.Drawing.Color.White
        Me.txt_stara_pdv_grupa.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_stara_pdv_grupa.ForeColor = System.Drawing.Color.Black
        Me.txt_stara_pdv_grupa.Location = New System.Drawing.Point(136, 21)
        Me.txt_stara_pdv_grupa.Name = "txt_stara_pdv_grupa"
        Me.txt_stara_pdv_grupa.ReadOnly = True
        Me.txt_stara_pdv_grupa.Size = New System.Drawing.Size(194, 30)
        Me.txt_stara_pdv_grupa.TabIndex = 1
        Me.txt_stara_pdv_grupa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblStat_5
        '
        Me.lblStat_5.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_5.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_5.Location = New System.Drawing.Point(10, 23)
        Me.lblStat_5.Name = "lblStat_5"
        Me.lblStat_5.Size = New System.Drawing.Size(123, 28)
        Me.lblStat_5.TabIndex = 0
        Me.lblStat_5.Text = "x Količina:"
        Me.lblStat_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_kolicina
        '
        Me.txt_kolicina.BackColor = System.Drawing.Color.White
        Me.txt_kolicina.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_kolicina.ForeColor = System.Drawing.Color.Black
        Me.txt_kolicina.Location = New System.Drawing.Point(136, 21)
        Me.txt_kolicina.Name = "txt_kolicina"
        Me.txt_kolicina.Size = New System.Drawing.Size(142, 30)
        Me.txt_kolicina.TabIndex = 1
        Me.txt_kolicina.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl_F_options_1
        '
        Me.lbl_F_options_1.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_options_1.Location = New System.Drawing.Point(0, 620)
        Me.lbl_F_options_1.Name = "lbl_F_options_1"
        Me.lbl_F_options_1.Size = New System.Drawing.Size(488, 26)
        Me.lbl_F_options_1.TabIndex = 5
        Me.lbl_F_options_1.Text = "xx ENTER - Nastavak    ESC - Izlaz"
        Me.lbl_F_options_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_F_options_2
        '
        Me.lbl_F_options_2.ForeColor = System.Drawing.Color.Gold
        Me.lbl_F_options_2.Location = New System.Drawing.Point(0, 646)
        Me.lbl_F_options_2.Name = "lbl_F_options_2"
        Me.lbl_F_options_2.Size = New System.Drawing.Size(488, 26)
        Me.lbl_F_options_2.TabIndex = 6
        Me.lbl_F_options_2.Text = "xx ENTER - Nastavak    ESC - Izlaz"
        Me.lbl_F_options_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox_Artikal
        '
        Me.GroupBox_Artikal.Controls.Add(Me.lblStat_1_3)
        Me.GroupBox_Artikal.Controls.Add(Me.lbl_artikal_grupa)
        Me.GroupBox_Artikal.Controls.Add(Me.lblStat_1_1)
        Me.GroupBox_Artikal.Controls.Add(Me.lblStat_1_2)
        Me.GroupBox_Artikal.Controls.Add(Me.lbl_artikal_naziv)
        Me.GroupBox_Artikal.Controls.Add(Me.lbl_artikal_JMJ)
        Me.GroupBox_Artikal.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox_Artikal.Location = New System.Drawing.Point(5, 12)
        Me.GroupBox_Artikal.Name = "GroupBox_Artikal"
        Me.GroupBox_Artikal.Size = New System.Drawing.Size(477, 106)
        Me.GroupBox_Artikal.TabIndex = 0
        Me.GroupBox_Artikal.TabStop = False
        Me.GroupBox_Artikal.Text = "x Podaci o artiklu"
        '
        'lblStat_1_3
        '
        Me.lblStat_1_3.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_1_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_1_3.Location = New System.Drawing.Point(219, 77)
        Me.lblStat_1_3.Name = "lblStat_1_3"
        Me.lblStat_1_3.Size = New System.Drawing.Size(78, 22)
        Me.lblStat_1_3.TabIndex = 4
        Me.lblStat_1_3.Text = "x Grupa:"
        Me.lblStat_1_3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_artikal_grupa
        '
        Me.lbl_artikal_grupa.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_artikal_grupa.ForeColor = System.Drawing.Color.White
        Me.lbl_artikal_grupa.Location = New System.Drawing.Point(298, 77)
        Me.lbl_artikal_grupa.Name = "lbl_artikal_grupa"
        Me.lbl_artikal_grupa.Size = New System.Drawing.Size(173, 22)
        Me.lbl_artikal_grupa.TabIndex = 5
        Me.lbl_artikal_grupa.Text = "x Naziv grupe"
        Me.lbl_artikal_grupa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStat_1_1
        '
        Me.lblStat_1_1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_1_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_1_1.Location = New System.Drawing.Point(16, 21)
        Me.lblStat_1_1.Name = "lblStat_1_1"
        Me.lblStat_1_1.Size = New System.Drawing.Size(115, 20)
        Me.lblStat_1_1.TabIndex = 0
        Me.lblStat_1_1.Text = "x Naziv artikla:"
        Me.lblStat_1_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStat_1_2
        '
        Me.lblStat_1_2.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_1_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_1_2.Location = New System.Drawing.Point(16, 77)
        Me.lblStat_1_2.Name = "lblStat_1_2"
        Me.lblStat_1_2.Size = New System.Drawing.Size(115, 22)
        Me.lblStat_1_2.TabIndex = 2
        Me.lblStat_1_2.Text = "x JMJ:"
        Me.lblStat_1_2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_artikal_naziv
        '
        Me.lbl_artikal_naziv.AutoEllipsis = True
        Me.lbl_artikal_naziv.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_artikal_naziv.ForeColor = System.Drawing.Color.White
        Me.lbl_artikal_naziv.Location = New System.Drawing.Point(32, 42)
        Me.lbl_artikal_naziv.Name = "lbl_artikal_naziv"
        Me.lbl_artikal_naziv.Size = New System.Drawing.Size(439, 34)
        Me.lbl_artikal_naziv.TabIndex = 1
        Me.lbl_artikal_naziv.Text = "x Naziv artiklajŠ"
        Me.lbl_artikal_naziv.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_artikal_JMJ
        '
        Me.lbl_artikal_JMJ.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_artikal_JMJ.ForeColor = System.Drawing.Color.White
        Me.lbl_artikal_JMJ.Location = New System.Drawing.Point(132, 77)
        Me.lbl_artikal_JMJ.Name = "lbl_artikal_JMJ"
        Me.lbl_artikal_JMJ.Size = New System.Drawing.Size(86, 22)
        Me.lbl_artikal_JMJ.TabIndex = 3
        Me.lbl_artikal_JMJ.Text = "kg"
        Me.lbl_artikal_JMJ.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox_NoveCijene
        '
        Me.GroupBox_NoveCijene.Controls.Add(Me.lbl_nova_pdv_ID)
        Me.GroupBox_NoveCijene.Controls.Add(Me.lbl_nova_pdv_postotak)
        Me.GroupBox_NoveCijene.Controls.Add(Me.UltraButton_nova_PDV_Clear)
        Me.GroupBox_NoveCijene.Controls.Add(Me.UltraButton_nova_PDV_Select)
        Me.GroupBox_NoveCijene.Controls.Add(Me.lblStat_3_1)
        Me.GroupBox_NoveCijene.Controls.Add(Me.txt_nova_VPC)
        Me.GroupBox_NoveCijene.Controls.Add(Me.txt_nova_MPC)
        Me.GroupBox_NoveCijene.Controls.Add(Me.lblStat_3_3)
        Me.GroupBox_NoveCijene.Controls.Add(Me.lblStat_3_2)
        Me.GroupBox_NoveCijene.Controls.Add(Me.txt_nova_pdv_grupa)
        Me.GroupBox_NoveCijene.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox_NoveCijene.Location = New System.Drawing.Point(5, 262)
        Me.GroupBox_NoveCijene.Name = "GroupBox_NoveCijene"
        Me.GroupBox_NoveCijene.Size = New System.Drawing.Size(477, 132)
        Me.GroupBox_NoveCijene.TabIndex = 2
        Me.GroupBox_NoveCijene.TabStop = False
        Me.GroupBox_NoveCijene.Text = "x Nove cijene"
        '
        'lbl_nova_pdv_ID
        '
        Me.lbl_nova_pdv_ID.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_nova_pdv_ID.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_nova_pdv_ID.Location = New System.Drawing.Point(410, 77)
        Me.lbl_nova_pdv_ID.Name = "lbl_nova_pdv_ID"
        Me.lbl_nova_pdv_ID.Size = New System.Drawing.Size(30, 15)
        Me.lbl_nova_pdv_ID.TabIndex = 8
        Me.lbl_nova_pdv_ID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_nova_pdv_ID.Visible = False
        '
        'lbl_nova_pdv_postotak
        '
        Me.lbl_nova_pdv_postotak.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_nova_pdv_postotak.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lbl_nova_pdv_postotak.Location = New System.Drawing.Point(441, 77)
        Me.lbl_nova_pdv_postotak.Name = "lbl_nova_pdv_postotak"
        Me.lbl_nova_pdv_postotak.Size = New System.Drawing.Size(30, 15)
        Me.lbl_nova_pdv_postotak.TabIndex = 9
        Me.lbl_nova_pdv_postotak.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_nova_pdv_postotak.Visible = False
        '
        'UltraButton_nova_PDV_Clear
        '
        Me.UltraButton_nova_PDV_Clear.AcceptsFocus = False
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance1.FontData.BoldAsString = "True"
        Appearance1.ForeColor = System.Drawing.Color.White
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        Appearance1.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance1.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_nova_PDV_Clear.Appearance = Appearance1
        Me.UltraButton_nova_PDV_Clear.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_nova_PDV_Clear.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_nova_PDV_Clear.Location = New System.Drawing.Point(406, 21)
        Me.UltraButton_nova_PDV_Clear.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_nova_PDV_Clear.Name = "UltraButton_nova_PDV_Clear"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_nova_PDV_Clear.PressedAppearance = Appearance2
        Me.UltraButton_nova_PDV_Clear.Size = New System.Drawing.Size(63, 33)
        Me.UltraButton_nova_PDV_Clear.TabIndex = 3
        Me.UltraButton_nova_PDV_Clear.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_nova_PDV_Select
        '
        Me.UltraButton_nova_PDV_Select.AcceptsFocus = False
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Appearance15.FontData.BoldAsString = "True"
        Appearance15.ForeColor = System.Drawing.Color.White
        Appearance15.Image = CType(resources.GetObject("Appearance15.Image"), Object)
        Appearance15.ImageHAlign = Infragistics.Win.HAlign.Center
        Appearance15.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.UltraButton_nova_PDV_Select.Appearance = Appearance15
        Me.UltraButton_nova_PDV_Select.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.UltraButton_nova_PDV_Select.ImageSize = New System.Drawing.Size(24, 24)
        Me.UltraButton_nova_PDV_Select.Location = New System.Drawing.Point(337, 21)
        Me.UltraButton_nova_PDV_Select.Margin = New System.Windows.Forms.Padding(5)
        Me.UltraButton_nova_PDV_Select.Name = "UltraButton_nova_PDV_Select"
        Appearance16.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_nova_PDV_Select.PressedAppearance = Appearance16
        Me.UltraButton_nova_PDV_Select.Size = New System.Drawing.Size(63, 33)
        Me.UltraButton_nova_PDV_Select.TabIndex = 2
        Me.UltraButton_nova_PDV_Select.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblStat_3_1
        '
        Me.lblStat_3_1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_3_1.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_3_1.Location = New System.Drawing.Point(10, 23)
        Me.lblStat_3_1.Name = "lblStat_3_1"
        Me.lblStat_3_1.Size = New System.Drawing.Size(123, 28)
        Me.lblStat_3_1.TabIndex = 0
        Me.lblStat_3_1.Text = "x pdv grupa:"
        Me.lblStat_3_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_nova_VPC
        '
        Me.txt_nova_VPC.BackColor = System.Drawing.Color.White
        Me.txt_nova_VPC.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_nova_VPC.ForeColor = System.Drawing.Color.Black
        Me.txt_nova_VPC.Location = New System.Drawing.Point(136, 57)
        Me.txt_nova_VPC.MaxLength = 30
        Me.txt_nova_VPC.Name = "txt_nova_VPC"
        Me.txt_nova_VPC.Size = New System.Drawing.Size(142, 30)
        Me.txt_nova_VPC.TabIndex = 5
        Me.txt_nova_VPC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt_nova_MPC
        '
        Me.txt_nova_MPC.BackColor = System.Drawing.Color.White
        Me.txt_nova_MPC.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_nova_MPC.ForeColor = System.Drawing.Color.Black
        Me.txt_nova_MPC.Location = New System.Drawing.Point(136, 93)
        Me.txt_nova_MPC.MaxLength = 30
        Me.txt_nova_MPC.Name = "txt_nova_MPC"
        Me.txt_nova_MPC.Size = New System.Drawing.Size(142, 30)
        Me.txt_nova_MPC.TabIndex = 7
        Me.txt_nova_MPC.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblStat_3_3
        '
        Me.lblStat_3_3.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_3_3.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_3_3.Location = New System.Drawing.Point(9, 93)
        Me.lblStat_3_3.Name = "lblStat_3_3"
        Me.lblStat_3_3.Size = New System.Drawing.Size(123, 28)
        Me.lblStat_3_3.TabIndex = 6
        Me.lblStat_3_3.Text = "x MPC:"
        Me.lblStat_3_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStat_3_2
        '
        Me.lblStat_3_2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStat_3_2.ForeColor = System.Drawing.Color.DarkKhaki
        Me.lblStat_3_2.Location = New System.Drawing.Point(10, 57)
        Me.lblStat_3_2.Name = "lblStat_3_2"
        Me.lblStat_3_2.Size = New System.Drawing.Size(123, 28)
        Me.lblStat_3_2.TabIndex = 4
        Me.lblStat_3_2.Text = "x VPC:"
        Me.lblStat_3_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txt_nova_pdv_grupa
        '
        Me.txt_nova_pdv_grupa.BackColor = System.Drawing.Color.White
        Me.txt_nova_pdv_grupa.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt_nova_pdv_grupa.ForeColor = System.Drawing.Color.Black
        Me.txt_nova_pdv_grupa.Location = New System.Drawing.Point(136, 21)
        Me.txt_nova_pdv_grupa.Name = "txt_nova_pdv_grupa"
        Me.txt_nova_pdv_grupa.ReadOnly = True
        Me.txt_nova_pdv_grupa.Size = New System.Drawing.Size(194, 30)
        Me.txt_nova_pdv_grupa.TabIndex = 1
        Me.txt_nova_pdv_grupa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox_Kolicina
        '
        Me.GroupBox_Kolicina.Controls.Add(Me.txt_kolicina)
        Me.GroupBox_Kolicina.Controls.Add(Me.lblStat_5)
        Me.GroupBox_Kolicina.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox_Kolicina.Location = New System.Drawing.Point(5, 400)
        Me.GroupBox_Kolicina.Name = "GroupBox_Kolicina"
        Me.GroupBox_Kolicina.Size = New System.Drawing.Size(477, 60)
        Me.GroupBox_Kolicina.TabIndex = 3
        Me.GroupBox_Kolicina.TabStop = False
        Me.GroupBox_Kolicina.Text = "x Kolicina"
        '
        'frm_Skladiste_ZPC_Stavka
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(489, 670)
        Me.Controls.Add(Me.GroupBox_Kolicina)
        Me.Controls.Add(Me.GroupBox_NoveCijene)
        Me.Controls.Add(Me.GroupBox_Zaduzenja)
        Me.Controls.Add(Me.UltraButton_down)
        Me.Controls.Add(Me.UltraButton_up)
        Me.Controls.Add(Me.UltraButton_Keyboard)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.UltraButton_OK)
        Me.Controls.Add(Me.GroupBox_StareCijene)
        Me.Controls.Add(Me.lbl_F_options_1)
        Me.Controls.Add(Me.lbl_F_options_2)
        Me.Controls.Add(Me.GroupBox_Artikal)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Skladiste_ZPC_Stavka"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Skladiste_ZPC_Stavka"
        Me.GroupBox_Zaduzenja.ResumeLayout(False)
        Me.GroupBox_StareCijene.ResumeLayout(False)
        Me.GroupBox_StareCijene.PerformLayout()
        Me.GroupBox_Artikal.ResumeLayout(False)
        Me.GroupBox_NoveCijene.ResumeLayout(False)
        Me.GroupBox_NoveCijene.PerformLayout()
        Me.GroupBox_Kolicina.ResumeLayout(False)
        Me.GroupBox_Kolicina.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox_Zaduzenja As System.Windows.Forms.GroupBox
    Friend WithEvents lblStat_6_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_zaduzenje_MPC As System.Windows.Forms.Label
    Friend WithEvents lblStat_6_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_zaduzenje_PDV As System.Windows.Forms.Label
    Friend WithEvents lblStat_6_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_zaduzenje_VPC As System.Windows.Forms.Label
    Friend WithEvents UltraButton_down As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_up As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Keyboard As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_OK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents GroupBox_StareCijene As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_stara_pdv_ID As System.Windows.Forms.Label
    Friend WithEvents lbl_stara_pdv_postotak As System.Windows.Forms.Label
    Friend WithEvents lblStat_5 As System.Windows.Forms.Label
    Friend WithEvents UltraButton_stara_PDV_Clear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_stara_PDV_Select As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblStat_2_1 As System.Windows.Forms.Label
    Friend WithEvents txt_stara_pdv_grupa As System.Windows.Forms.TextBox
    Friend WithEvents txt_kolicina As System.Windows.Forms.TextBox
    Friend WithEvents txt_stara_VPC As System.Windows.Forms.TextBox
    Friend WithEvents txt_stara_MPC As System.Windows.Forms.TextBox
    Friend WithEvents lblStat_2_3 As System.Windows.Forms.Label
    Friend WithEvents lblStat_2_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_F_options_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_F_options_2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox_Artikal As System.Windows.Forms.GroupBox
    Friend WithEvents lblStat_1_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_artikal_grupa As System.Windows.Forms.Label
    Friend WithEvents lblStat_1_1 As System.Windows.Forms.Label
    Friend WithEvents lblStat_1_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_artikal_naziv As System.Windows.Forms.Label
    Friend WithEvents lbl_artikal_JMJ As System.Windows.Forms.Label
    Friend WithEvents GroupBox_NoveCijene As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_nova_pdv_ID As System.Windows.Forms.Label
    Friend WithEvents lbl_nova_pdv_postotak As System.Windows.Forms.Label
    Friend WithEvents UltraButton_nova_PDV_Clear As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_nova_PDV_Select As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblStat_3_1 As System.Windows.Forms.Label
    Friend WithEvents txt_nova_pdv_grupa As System.Windows.Forms.TextBox
    Friend WithEvents txt_nova_VPC As System.Windows.Forms.TextBox
    Friend WithEvents txt_nova_MPC As System.Windows.Forms.TextBox
    Friend WithEvents lblStat_3_3 As System.Windows.Forms.Label
    Friend WithEvents lblStat_3_2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox_Kolicina As System.Windows.Forms.GroupBox
End Class
