<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Segment
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Component Designer
    ' It can be modified using the Component Designer.
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlH = New System.Windows.Forms.Panel
        Me.pnlC = New System.Windows.Forms.Panel
        Me.pnlE = New System.Windows.Forms.Panel
        Me.pnlB = New System.Windows.Forms.Panel
        Me.pnlF = New System.Windows.Forms.Panel
        Me.pnlD = New System.Windows.Forms.Panel
        Me.pnlG = New System.Windows.Forms.Panel
        Me.pnlA = New System.Windows.Forms.Panel
        Me.SuspendLayout()
        '
        'pnlH
        '
        Me.pnlH.BackColor = System.Drawing.Color.Red
        Me.pnlH.Location = New System.Drawing.Point(25, 51)
        Me.pnlH.Name = "pnlH"
        Me.pnlH.Size = New System.Drawing.Size(6, 6)
        Me.pnlH.TabIndex = 15
        '
        'pnlC
        '
        Me.pnlC.BackColor = System.Drawing.Color.Red
        Me.pnlC.Location = New System.Drawing.Point(19, 38)
        Me.pnlC.Name = "pnlC"
        Me.pnlC.Size = New System.Drawing.Size(5, 15)
        Me.pnlC.TabIndex = 14
        '
        'pnlE
        '
        Me.pnlE.BackColor = System.Drawing.Color.Red
        Me.pnlE.Location = New System.Drawing.Point(1, 38)
        Me.pnlE.Name = "pnlE"
        Me.pnlE.Size = New System.Drawing.Size(5, 15)
        Me.pnlE.TabIndex = 13
        '
        'pnlB
        '
        Me.pnlB.BackColor = System.Drawing.Color.Red
        Me.pnlB.Location = New System.Drawing.Point(19, 18)
        Me.pnlB.Name = "pnlB"
        Me.pnlB.Size = New System.Drawing.Size(5, 15)
        Me.pnlB.TabIndex = 12
        '
        'pnlF
        '
        Me.pnlF.BackColor = System.Drawing.Color.Red
        Me.pnlF.Location = New System.Drawing.Point(1, 18)
        Me.pnlF.Name = "pnlF"
        Me.pnlF.Size = New System.Drawing.Size(5, 15)
        Me.pnlF.TabIndex = 11
        '
        'pnlD
        '
        Me.pnlD.BackColor = System.Drawing.Color.Red
        Me.pnlD.Location = New System.Drawing.Point(6, 52)
        Me.pnlD.Name = "pnlD"
        Me.pnlD.Size = New System.Drawing.Size(14, 5)
        Me.pnlD.TabIndex = 10
        '
        'pnlG
        '
        Me.pnlG.BackColor = System.Drawing.Color.Red
        Me.pnlG.Location = New System.Drawing.Point(6, 33)
        Me.pnlG.Name = "pnlG"
        Me.pnlG.Size = New System.Drawing.Size(14, 5)
        Me.pnlG.TabIndex = 9
        '
        'pnlA
        '
        Me.pnlA.BackColor = System.Drawing.Color.Red
        Me.pnlA.Location = New System.Drawing.Point(6, 13)
        Me.pnlA.Name = "pnlA"
        Me.pnlA.Size = New System.Drawing.Size(14, 5)
        Me.pnlA.TabIndex = 8
        '
        'Segment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.pnlH)
        Me.Controls.Add(Me.pnlC)
        Me.Controls.Add(Me.pnlE)
        Me.Controls.Add(Me.pnlB)
        Me.Controls.Add(Me.pnlF)
        Me.Controls.Add(Me.pnlD)
        Me.Controls.Add(Me.pnlG)
        Me.Controls.Add(Me.pnlA)
        Me.Name = "Segment"
        Me.Size = New System.Drawing.Size(32, 69)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlH As System.Windows.Forms.Panel
    Friend WithEvents pnlC As System.Windows.Forms.Panel
    Friend WithEvents pnlE As System.Windows.Forms.Panel
    Friend WithEvents pnlB As System.Windows.Forms.Panel
    Friend WithEvents pnlF As System.Windows.Forms.Panel
    Friend WithEvents pnlD As System.Windows.Forms.Panel
    Friend WithEvents pnlG As System.Windows.Forms.Panel
    Friend WithEvents pnlA As System.Windows.Forms.Panel

End Class
