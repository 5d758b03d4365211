<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Pub_MESSAGEBOX_TIMER_END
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Pub_MESSAGEBOX_TIMER_END))
        Me.UltraButton_Cancel = New Infragistics.Win.Misc.UltraButton()
        Me.UltraButton_OK = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_message = New System.Windows.Forms.Label()
        Me.picbox_ERROR = New System.Windows.Forms.PictureBox()
        Me.picbox_QUESTION = New System.Windows.Forms.PictureBox()
        Me.picbox_INFO = New System.Windows.Forms.PictureBox()
        Me.lbl_counter = New System.Windows.Forms.Label()
        Me.lbl_stat_1 = New System.Windows.Forms.Label()
        Me.Timer_End = New System.Windows.Forms.Timer(Me.components)
        CType(Me.picbox_ERROR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picbox_QUESTION, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picbox_INFO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraButton_Cancel
        '
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.Appearance = Appearance1
        Me.UltraButton_Cancel.Location = New System.Drawing.Point(296, 194)
        Me.UltraButton_Cancel.Name = "UltraButton_Cancel"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_Cancel.PressedAppearance = Appearance2
        Me.UltraButton_Cancel.Size = New System.Drawing.Size(200, 72)
        Me.UltraButton_Cancel.TabIndex = 4
        Me.UltraButton_Cancel.Text = "x CANCEL"
        Me.UltraButton_Cancel.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'UltraButton_OK
        '
        Appearance3.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_OK.Appearance = Appearance3
        Me.UltraButton_OK.Location = New System.Drawing.Point(46, 194)
        Me.UltraButton_OK.Name = "UltraButton_OK"
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_OK.PressedAppearance = Appearance4
        Me.UltraButton_OK.Size = New System.Drawing.Size(200, 72)
        Me.UltraButton_OK.TabIndex = 3
        Me.UltraButton_OK.Text = "x OK"
        Me.UltraButton_OK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_message
        '
        Me.lbl_message.AutoEllipsis = True
        Me.lbl_message.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_message.Location = New System.Drawing.Point(111, 9)
        Me.lbl_message.Name = "lbl_message"
        Me.lbl_message.Size = New System.Drawing.Size(416, 96)
        Me.lbl_message.TabIndex = 0
        Me.lbl_message.Text = "Info text goes here"
        Me.lbl_message.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picbox_ERROR
        '
        Me.picbox_ERROR.Image = CType(resources.GetObject("picbox_ERROR.Image"), System.Drawing.Image)
        Me.picbox_ERROR.Location = New System.Drawing.Point(9, 9)
        Me.picbox_ERROR.Name = "picbox_ERROR"
        Me.picbox_ERROR.Size = New System.Drawing.Size(96, 96)
        Me.picbox_ERROR.TabIndex = 12
        Me.picbox_ERROR.TabStop = False
        Me.picbox_ERROR.Visible = False
        '
        'picbox_QUESTION
        '
        Me.picbox_QUESTION.Image = CType(resources.GetObject("picbox_QUESTION.Image"), System.Drawing.Image)
        Me.picbox_QUESTION.Location = New System.Drawing.Point(9, 9)
        Me.picbox_QUESTION.Name = "picbox_QUESTION"
        Me.picbox_QUESTION.Size = New System.Drawing.Size(96, 96)
        Me.picbox_QUESTION.TabIndex = 14
        Me.picbox_QUESTION.TabStop = False
        Me.picbox_QUESTION.Visible = False
        '
        'picbox_INFO
        '
        Me.picbox_INFO.Image = CType(resources.GetObject("picbox_INFO.Image"), System.Drawing.Image)
        Me.picbox_INFO.Location = New System.Drawing.Point(9, 9)
        Me.picbox_INFO.Name = "picbox_INFO"
        Me.picbox_INFO.Size = New System.Drawing.Size(96, 96)
        Me.picbox_INFO.TabIndex = 13
        Me.picbox_INFO.TabStop = False
        Me.picbox_INFO.Visible = False
        '
        'lbl_counter
        '
        Me.lbl_counter.AutoEllipsis = True
        Me.lbl_counter.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_counter.Location = New System.Drawing.Point(385, 122)
        Me.lbl_counter.Name = "lbl_counter"
        Me.lbl_counter.Size = New System.Drawing.Size(145, 36)
        Me.lbl_counter.TabIndex = 2
        Me.lbl_counter.Text = "X 56"
        Me.lbl_counter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_stat_1
        '
        Me.lbl_stat_1.AutoEllipsis = True
        Me.lbl_stat_1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_stat_1.Location = New System.Drawing.Point(12, 122)
        Me.lbl_stat_1.Name = "lbl_stat_1"
        Me.lbl_stat_1.Size = New System.Drawing.Size(367, 36)
        Me.lbl_stat_1.TabIndex = 1
        Me.lbl_stat_1.Text = "X Automatsko pokretanje akcije (sec.):"
        Me.lbl_stat_1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Timer_End
        '
        Me.Timer_End.Interval = 1000
        '
        'frm_Pub_MESSAGEBOX_TIMER_END
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(539, 280)
        Me.Controls.Add(Me.lbl_counter)
        Me.Controls.Add(Me.lbl_stat_1)
        Me.Controls.Add(Me.UltraButton_Cancel)
        Me.Controls.Add(Me.UltraButton_OK)
        Me.Controls.Add(Me.lbl_message)
        Me.Controls.Add(Me.picbox_ERROR)
        Me.Controls.Add(Me.picbox_QUESTION)
        Me.Controls.Add(Me.picbox_INFO)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Pub_MESSAGEBOX_TIMER_END"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Pub_MESSAGEBOX_TIMER_END"
        CType(Me.picbox_ERROR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picbox_QUESTION, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picbox_INFO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraButton_Cancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents UltraButton_OK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_message As System.Windows.Forms.Label
    Friend WithEvents picbox_ERROR As System.Windows.Forms.PictureBox
    Friend WithEvents picbox_QUESTION As System.Windows.Forms.PictureBox
    Friend WithEvents picbox_INFO As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_counter As System.Windows.Forms.Label
    Friend WithEvents lbl_stat_1 As System.Windows.Forms.Label
    Friend WithEvents Timer_End As System.Windows.Forms.Timer
End Class
