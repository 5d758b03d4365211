<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Pub_MESSAGEBOX_TIMER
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
        Me.UltraButton_OK = New Infragistics.Win.Misc.UltraButton()
        Me.lbl_message = New System.Windows.Forms.Label()
        Me.picbox_ERROR = New System.Windows.Forms.PictureBox()
        Me.Timer_Close = New System.Windows.Forms.Timer(Me.components)
        Me.picbox_QUESTION = New System.Windows.Forms.PictureBox()
        Me.picbox_INFO = New System.Windows.Forms.PictureBox()
        CType(Me.picbox_ERROR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picbox_QUESTION, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picbox_INFO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UltraButton_OK
        '
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_OK.Appearance = Appearance1
        Me.UltraButton_OK.Location = New System.Drawing.Point(169, 130)
        Me.UltraButton_OK.Name = "UltraButton_OK"
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.Vertical
        Me.UltraButton_OK.PressedAppearance = Appearance2
        Me.UltraButton_OK.Size = New System.Drawing.Size(200, 72)
        Me.UltraButton_OK.TabIndex = 1
        Me.UltraButton_OK.Text = "x PRIHVATI"
        Me.UltraButton_OK.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lbl_message
        '
        Me.lbl_message.AutoEllipsis = True
        Me.lbl_message.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lbl_message.Location = New System.Drawing.Point(111, 9)
        Me.lbl_message.Name = "lbl_message"
        Me.lbl_message.Size = New System.Drawing.Size(416, 110)
        Me.lbl_message.TabIndex = 0
        Me.lbl_message.Text = "Info text goes here"
        Me.lbl_message.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picbox_ERROR
        '
        Me.picbox_ERROR.Image = System.Drawing.SystemIcons.Error.ToBitmap()
        Me.picbox_ERROR.Location = New System.Drawing.Point(9, 9)
        Me.picbox_ERROR.Name = "picbox_ERROR"
        Me.picbox_ERROR.Size = New System.Drawing.Size(96, 96)
        Me.picbox_ERROR.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picbox_ERROR.TabIndex = 12
        Me.picbox_ERROR.TabStop = False
        Me.picbox_ERROR.Visible = False
        '
        'picbox_QUESTION
        '
        Me.picbox_QUESTION.Image = System.Drawing.SystemIcons.Question.ToBitmap()
        Me.picbox_QUESTION.Location = New System.Drawing.Point(9, 9)
        Me.picbox_QUESTION.Name = "picbox_QUESTION"
        Me.picbox_QUESTION.Size = New System.Drawing.Size(96, 96)
        Me.picbox_QUESTION.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picbox_QUESTION.TabIndex = 14
        Me.picbox_QUESTION.TabStop = False
        Me.picbox_QUESTION.Visible = False
        '
        'picbox_INFO
        '
        Me.picbox_INFO.Image = System.Drawing.SystemIcons.Information.ToBitmap()
        Me.picbox_INFO.Location = New System.Drawing.Point(9, 9)
        Me.picbox_INFO.Name = "picbox_INFO"
        Me.picbox_INFO.Size = New System.Drawing.Size(96, 96)
        Me.picbox_INFO.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picbox_INFO.TabIndex = 13
        Me.picbox_INFO.TabStop = False
        Me.picbox_INFO.Visible = False
        '
        'Timer_Close
        '
        Me.Timer_Close.Interval = 500
        '
        'frm_Pub_MESSAGEBOX_TIMER
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 23.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(539, 214)
        Me.Controls.Add(Me.UltraButton_OK)
        Me.Controls.Add(Me.lbl_message)
        Me.Controls.Add(Me.picbox_ERROR)
        Me.Controls.Add(Me.picbox_QUESTION)
        Me.Controls.Add(Me.picbox_INFO)
        Me.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Pub_MESSAGEBOX_TIMER"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_Pub_MESSAGEBOX_TIMER"
        CType(Me.picbox_ERROR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picbox_QUESTION, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picbox_INFO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UltraButton_OK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lbl_message As System.Windows.Forms.Label
    Friend WithEvents picbox_ERROR As System.Windows.Forms.PictureBox
    Friend WithEvents picbox_QUESTION As System.Windows.Forms.PictureBox
    Friend WithEvents picbox_INFO As System.Windows.Forms.PictureBox
    Friend WithEvents Timer_Close As System.Windows.Forms.Timer
End Class
