<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits MicroFour.StrataFrame.UI.Windows.Forms.StandardForm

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
        Me.Button6 = New MicroFour.StrataFrame.UI.Windows.Forms.Button
        Me.Button7 = New MicroFour.StrataFrame.UI.Windows.Forms.Button
        Me.ListView1 = New MicroFour.StrataFrame.UI.Windows.Forms.ListView
        Me.clmtime = New System.Windows.Forms.ColumnHeader
        Me.Label1 = New MicroFour.StrataFrame.UI.Windows.Forms.Label
        Me.clmtype = New System.Windows.Forms.ColumnHeader
        Me.SuspendLayout()
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(12, 3)
        Me.Button6.Name = "Button6"
        Me.Button6.ParentContainer = Me
        Me.Button6.Size = New System.Drawing.Size(81, 23)
        Me.Button6.TabIndex = 10
        Me.Button6.Text = "Fill Data"
        '
        'Button7
        '
        Me.Button7.Enabled = False
        Me.Button7.Location = New System.Drawing.Point(12, 32)
        Me.Button7.Name = "Button7"
        Me.Button7.ParentContainer = Me
        Me.Button7.Size = New System.Drawing.Size(81, 23)
        Me.Button7.TabIndex = 11
        Me.Button7.Text = "Test Methods"
        '
        'ListView1
        '
        Me.ListView1.CausesValidation = False
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmtype, Me.clmtime})
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(105, 3)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.ParentContainer = Me
        Me.ListView1.Size = New System.Drawing.Size(505, 266)
        Me.ListView1.TabIndex = 12
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'clmtime
        '
        Me.clmtime.Text = "Elapsed Time"
        Me.clmtime.Width = 150
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.IgnoreManageReadOnlyState = True
        Me.Label1.Location = New System.Drawing.Point(9, 256)
        Me.Label1.Name = "Label1"
        Me.Label1.ParentContainer = Me
        Me.Label1.Size = New System.Drawing.Size(0, 13)
        Me.Label1.TabIndex = 13
        '
        'clmtype
        '
        Me.clmtype.Text = "Test Type"
        Me.clmtype.Width = 350
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(622, 279)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Name = "Form1"
        Me.ShowInTaskbar = True
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button6 As MicroFour.StrataFrame.UI.Windows.Forms.Button
    Friend WithEvents ListView1 As MicroFour.StrataFrame.UI.Windows.Forms.ListView
    Friend WithEvents Button7 As MicroFour.StrataFrame.UI.Windows.Forms.Button
    Friend WithEvents clmtime As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As MicroFour.StrataFrame.UI.Windows.Forms.Label
    Friend WithEvents clmtype As System.Windows.Forms.ColumnHeader

End Class
