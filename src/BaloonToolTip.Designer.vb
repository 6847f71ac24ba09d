Partial Public Class BaloonToolTip
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblBaloonTip As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.lblBaloonTip = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblBaloonTip
        '
        Me.lblBaloonTip.BackColor = System.Drawing.Color.FromArgb(CType(255, Byte), CType(255, Byte), CType(128, Byte))
        Me.lblBaloonTip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBaloonTip.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBaloonTip.Location = New System.Drawing.Point(0, 0)
        Me.lblBaloonTip.Name = "lblBaloonTip"
        Me.lblBaloonTip.Size = New System.Drawing.Size(207, 128)
        Me.lblBaloonTip.TabIndex = 0
        Me.lblBaloonTip.Text = "<Tip Help>"
        '
        'BaloonToolTip
        '
        Me.BackColor = System.Drawing.Color.Yellow
        Me.Controls.Add(Me.lblBaloonTip)
        Me.Name = "BaloonToolTip"
        Me.Size = New System.Drawing.Size(360, 264)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
