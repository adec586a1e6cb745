<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.btnFindGame = New System.Windows.Forms.Button()
        Me.lblGameID = New System.Windows.Forms.Label()
        Me.txtGameID = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'btnFindGame
        '
        Me.btnFindGame.Location = New System.Drawing.Point(12, 12)
        Me.btnFindGame.Name = "btnFindGame"
        Me.btnFindGame.Size = New System.Drawing.Size(300, 23)
        Me.btnFindGame.TabIndex = 0
        Me.btnFindGame.Text = "Find Game"
        Me.btnFindGame.UseVisualStyleBackColor = True
        '
        'lblGameID
        '
        Me.lblGameID.AutoSize = True
        Me.lblGameID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblGameID.Location = New System.Drawing.Point(12, 47)
        Me.lblGameID.Name = "lblGameID"
        Me.lblGameID.Size = New System.Drawing.Size(52, 15)
        Me.lblGameID.TabIndex = 1
        Me.lblGameID.Text = "Game ID"
        '
        'txtGameID
        '
        Me.txtGameID.Location = New System.Drawing.Point(82, 44)
        Me.txtGameID.Name = "txtGameID"
        Me.txtGameID.ReadOnly = True
        Me.txtGameID.Size = New System.Drawing.Size(230, 23)
        Me.txtGameID.TabIndex = 2
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(324, 79)
        Me.Controls.Add(Me.txtGameID)
        Me.Controls.Add(Me.lblGameID)
        Me.Controls.Add(Me.btnFindGame)
        Me.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "NBA Stats API"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnFindGame As System.Windows.Forms.Button
    Friend WithEvents lblGameID As System.Windows.Forms.Label
    Friend WithEvents txtGameID As System.Windows.Forms.TextBox

End Class
