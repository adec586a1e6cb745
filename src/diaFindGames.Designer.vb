<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaFindGames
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.btnFindGames = New System.Windows.Forms.Button()
        Me.gbxFindGames = New System.Windows.Forms.GroupBox()
        Me.lstGames = New System.Windows.Forms.ListBox()
        Me.gbxLeagues = New System.Windows.Forms.GroupBox()
        Me.rbtnGLEAGUE = New System.Windows.Forms.RadioButton()
        Me.rbtnWNBA = New System.Windows.Forms.RadioButton()
        Me.rbtnNBA = New System.Windows.Forms.RadioButton()
        Me.btnSetGameIDManually = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.gbxFindGames.SuspendLayout()
        Me.gbxLeagues.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(242, 405)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(170, 33)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.ForeColor = System.Drawing.Color.Lime
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(78, 27)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.ForeColor = System.Drawing.Color.Red
        Me.Cancel_Button.Location = New System.Drawing.Point(88, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(78, 27)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'btnFindGames
        '
        Me.btnFindGames.Location = New System.Drawing.Point(12, 78)
        Me.btnFindGames.Name = "btnFindGames"
        Me.btnFindGames.Size = New System.Drawing.Size(400, 23)
        Me.btnFindGames.TabIndex = 9
        Me.btnFindGames.Text = "Find Games"
        Me.btnFindGames.UseVisualStyleBackColor = True
        '
        'gbxFindGames
        '
        Me.gbxFindGames.Controls.Add(Me.lstGames)
        Me.gbxFindGames.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.gbxFindGames.Location = New System.Drawing.Point(12, 109)
        Me.gbxFindGames.Name = "gbxFindGames"
        Me.gbxFindGames.Size = New System.Drawing.Size(400, 285)
        Me.gbxFindGames.TabIndex = 8
        Me.gbxFindGames.TabStop = False
        Me.gbxFindGames.Text = "Available Games"
        '
        'lstGames
        '
        Me.lstGames.BackColor = System.Drawing.Color.Black
        Me.lstGames.ForeColor = System.Drawing.Color.White
        Me.lstGames.FormattingEnabled = True
        Me.lstGames.ItemHeight = 15
        Me.lstGames.Location = New System.Drawing.Point(6, 14)
        Me.lstGames.Name = "lstGames"
        Me.lstGames.Size = New System.Drawing.Size(388, 259)
        Me.lstGames.TabIndex = 0
        '
        'gbxLeagues
        '
        Me.gbxLeagues.Controls.Add(Me.rbtnGLEAGUE)
        Me.gbxLeagues.Controls.Add(Me.rbtnWNBA)
        Me.gbxLeagues.Controls.Add(Me.rbtnNBA)
        Me.gbxLeagues.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.gbxLeagues.Location = New System.Drawing.Point(12, 12)
        Me.gbxLeagues.Name = "gbxLeagues"
        Me.gbxLeagues.Size = New System.Drawing.Size(400, 59)
        Me.gbxLeagues.TabIndex = 7
        Me.gbxLeagues.TabStop = False
        Me.gbxLeagues.Text = "Leagues"
        '
        'rbtnGLEAGUE
        '
        Me.rbtnGLEAGUE.AutoSize = True
        Me.rbtnGLEAGUE.Checked = True
        Me.rbtnGLEAGUE.Location = New System.Drawing.Point(247, 24)
        Me.rbtnGLEAGUE.Name = "rbtnGLEAGUE"
        Me.rbtnGLEAGUE.Size = New System.Drawing.Size(74, 19)
        Me.rbtnGLEAGUE.TabIndex = 2
        Me.rbtnGLEAGUE.TabStop = True
        Me.rbtnGLEAGUE.Text = "G-League"
        Me.rbtnGLEAGUE.UseVisualStyleBackColor = True
        '
        'rbtnWNBA
        '
        Me.rbtnWNBA.AutoSize = True
        Me.rbtnWNBA.Location = New System.Drawing.Point(156, 24)
        Me.rbtnWNBA.Name = "rbtnWNBA"
        Me.rbtnWNBA.Size = New System.Drawing.Size(59, 19)
        Me.rbtnWNBA.TabIndex = 1
        Me.rbtnWNBA.Text = "WNBA"
        Me.rbtnWNBA.UseVisualStyleBackColor = True
        '
        'rbtnNBA
        '
        Me.rbtnNBA.AutoSize = True
        Me.rbtnNBA.Location = New System.Drawing.Point(79, 24)
        Me.rbtnNBA.Name = "rbtnNBA"
        Me.rbtnNBA.Size = New System.Drawing.Size(47, 19)
        Me.rbtnNBA.TabIndex = 0
        Me.rbtnNBA.Text = "NBA"
        Me.rbtnNBA.UseVisualStyleBackColor = True
        '
        'btnSetGameIDManually
        '
        Me.btnSetGameIDManually.Location = New System.Drawing.Point(18, 408)
        Me.btnSetGameIDManually.Name = "btnSetGameIDManually"
        Me.btnSetGameIDManually.Size = New System.Drawing.Size(75, 23)
        Me.btnSetGameIDManually.TabIndex = 10
        Me.btnSetGameIDManually.Text = "Manual Game ID"
        Me.btnSetGameIDManually.UseVisualStyleBackColor = True
        '
        'diaFindGames
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(426, 452)
        Me.Controls.Add(Me.btnSetGameIDManually)
        Me.Controls.Add(Me.btnFindGames)
        Me.Controls.Add(Me.gbxFindGames)
        Me.Controls.Add(Me.gbxLeagues)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "diaFindGames"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Find Games"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.gbxFindGames.ResumeLayout(False)
        Me.gbxLeagues.ResumeLayout(False)
        Me.gbxLeagues.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents btnFindGames As System.Windows.Forms.Button
    Friend WithEvents gbxFindGames As System.Windows.Forms.GroupBox
    Friend WithEvents lstGames As System.Windows.Forms.ListBox
    Friend WithEvents gbxLeagues As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnGLEAGUE As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnWNBA As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnNBA As System.Windows.Forms.RadioButton
    Friend WithEvents btnSetGameIDManually As System.Windows.Forms.Button

End Class
