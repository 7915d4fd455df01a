Partial Class frmHunts
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "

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
    Friend WithEvents btnLicenseFees As System.Windows.Forms.Button
    Friend WithEvents btnHuntsByDate As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnLicenseFees = New System.Windows.Forms.Button
        Me.btnHuntsByDate = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnLicenseFees
        '
        Me.btnLicenseFees.Location = New System.Drawing.Point(16, 16)
        Me.btnLicenseFees.Name = "btnLicenseFees"
        Me.btnLicenseFees.Size = New System.Drawing.Size(88, 23)
        Me.btnLicenseFees.TabIndex = 0
        Me.btnLicenseFees.Text = "License Fees"
        '
        'btnHuntsByDate
        '
        Me.btnHuntsByDate.Location = New System.Drawing.Point(16, 56)
        Me.btnHuntsByDate.Name = "btnHuntsByDate"
        Me.btnHuntsByDate.Size = New System.Drawing.Size(88, 23)
        Me.btnHuntsByDate.TabIndex = 1
        Me.btnHuntsByDate.Text = "Hunts by Date"
        '
        'frmHunts
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(384, 266)
        Me.Controls.Add(Me.btnHuntsByDate)
        Me.Controls.Add(Me.btnLicenseFees)
        Me.Name = "frmHunts"
        Me.Text = "Turkey Hunting Reports"
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
