Partial Class CtrlMAINTraqBase
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CtrlMAINTraqBase))
        Me.P_Header = New System.Windows.Forms.Panel
        Me.PB_Cruz = New System.Windows.Forms.PictureBox
        Me.PB_CruzPushed = New System.Windows.Forms.PictureBox
        Me.L_Header = New System.Windows.Forms.Label
        Me.P_Header.SuspendLayout()
        Me.SuspendLayout()
        '
        'P_Header
        '
        Me.P_Header.BackColor = System.Drawing.Color.LightSteelBlue
        Me.P_Header.Controls.Add(Me.L_Header)
        Me.P_Header.Controls.Add(Me.PB_Cruz)
        Me.P_Header.Controls.Add(Me.PB_CruzPushed)
        Me.P_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.P_Header.Location = New System.Drawing.Point(0, 0)
        Me.P_Header.Name = "P_Header"
        Me.P_Header.Size = New System.Drawing.Size(256, 16)
        Me.P_Header.TabIndex = 0
        '
        'PB_Cruz
        '
        Me.PB_Cruz.Dock = System.Windows.Forms.DockStyle.Right
        Me.PB_Cruz.Image = CType(resources.GetObject("PB_Cruz.Image"), System.Drawing.Image)
        Me.PB_Cruz.Location = New System.Drawing.Point(226, 0)
        Me.PB_Cruz.Name = "PB_Cruz"
        Me.PB_Cruz.Size = New System.Drawing.Size(15, 16)
        Me.PB_Cruz.TabIndex = 1
        Me.PB_Cruz.TabStop = False
        Me.PB_Cruz.Visible = False
        '
        'PB_CruzPushed
        '
        Me.PB_CruzPushed.Dock = System.Windows.Forms.DockStyle.Right
        Me.PB_CruzPushed.Image = CType(resources.GetObject("PB_CruzPushed.Image"), System.Drawing.Image)
        Me.PB_CruzPushed.Location = New System.Drawing.Point(241, 0)
        Me.PB_CruzPushed.Name = "PB_CruzPushed"
        Me.PB_CruzPushed.Size = New System.Drawing.Size(15, 16)
        Me.PB_CruzPushed.TabIndex = 0
        Me.PB_CruzPushed.TabStop = False
        '
        'L_Header
        '
        Me.L_Header.Dock = System.Windows.Forms.DockStyle.Top
        Me.L_Header.Location = New System.Drawing.Point(0, 0)
        Me.L_Header.Name = "L_Header"
        Me.L_Header.Size = New System.Drawing.Size(226, 16)
        Me.L_Header.TabIndex = 0
        Me.L_Header.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CtrlMAINTraqBase
        '
        Me.Controls.Add(Me.P_Header)
        Me.Name = "CtrlMAINTraqBase"
        Me.Size = New System.Drawing.Size(256, 264)
        Me.P_Header.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents P_Header As System.Windows.Forms.Panel
    Protected WithEvents PB_Cruz As System.Windows.Forms.PictureBox
    Protected WithEvents PB_CruzPushed As System.Windows.Forms.PictureBox
    Protected WithEvents L_Header As System.Windows.Forms.Label
End Class
