Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnTransferMoneySynchronously As System.Windows.Forms.Button
    Friend WithEvents btnTransferMoneyAsynchronously As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtMessages As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.btnTransferMoneySynchronously = New System.Windows.Forms.Button
        Me.txtMessages = New System.Windows.Forms.TextBox
        Me.btnTransferMoneyAsynchronously = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.SuspendLayout()
        '
        'btnTransferMoneySynchronously
        '
        Me.btnTransferMoneySynchronously.Location = New System.Drawing.Point(16, 56)
        Me.btnTransferMoneySynchronously.Name = "btnTransferMoneySynchronously"
        Me.btnTransferMoneySynchronously.Size = New System.Drawing.Size(144, 23)
        Me.btnTransferMoneySynchronously.TabIndex = 0
        Me.btnTransferMoneySynchronously.Text = "Overfør penge synkront"
        '
        'txtMessages
        '
        Me.txtMessages.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtMessages.Location = New System.Drawing.Point(16, 112)
        Me.txtMessages.Multiline = True
        Me.txtMessages.Name = "txtMessages"
        Me.txtMessages.ReadOnly = True
        Me.txtMessages.Size = New System.Drawing.Size(408, 352)
        Me.txtMessages.TabIndex = 1
        Me.txtMessages.Text = ""
        '
        'btnTransferMoneyAsynchronously
        '
        Me.btnTransferMoneyAsynchronously.Location = New System.Drawing.Point(184, 56)
        Me.btnTransferMoneyAsynchronously.Name = "btnTransferMoneyAsynchronously"
        Me.btnTransferMoneyAsynchronously.Size = New System.Drawing.Size(144, 23)
        Me.btnTransferMoneyAsynchronously.TabIndex = 2
        Me.btnTransferMoneyAsynchronously.Text = "Overfør penge asynkront"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(240, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Beskeder fra bankservicen:"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(360, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(75, 35)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(440, 40)
        Me.Panel1.TabIndex = 8
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(440, 486)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnTransferMoneyAsynchronously)
        Me.Controls.Add(Me.txtMessages)
        Me.Controls.Add(Me.btnTransferMoneySynchronously)
        Me.Name = "Form1"
        Me.Text = "Bank klient"
        Me.ResumeLayout(False)

    End Sub

End Class
