Imports System.Data.SqlClient
Imports Ionic.Zip

Namespace allaNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Patch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The constructor only builds the controls; BtnArabic is created hidden, so it stays invisible
    ''' until code sets Visible to True.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' InitializeComponent never assigns components, so it stays Nothing and this check
            ' skips it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs in Finally so the base form is still disposed even if disposing the component
            ' list throws.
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
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.Pbar = New System.Windows.Forms.ProgressBar()
        Me.BtnArabic = New System.Windows.Forms.Button()
        Me.Btngrp = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.cmdExit.CausesValidation = False
        Me.cmdExit.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.White
        Me.cmdExit.Location = New System.Drawing.Point(196, 183)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(80, 41)
        Me.cmdExit.TabIndex = 7
        Me.cmdExit.Text = "&Close"
        Me.cmdExit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.SteelBlue
        Me.cmdSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdSave.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.White
        Me.cmdSave.Location = New System.Drawing.Point(12, 183)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(80, 41)
        Me.cmdSave.TabIndex = 6
        Me.cmdSave.Text = "&Ok"
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'Pbar
        '
        Me.Pbar.Location = New System.Drawing.Point(22, 161)
        Me.Pbar.Name = "Pbar"
        Me.Pbar.Size = New System.Drawing.Size(241, 16)
        Me.Pbar.TabIndex = 9
        '
        'BtnArabic
        '
        Me.BtnArabic.BackColor = System.Drawing.Color.SteelBlue
        Me.BtnArabic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnArabic.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnArabic.ForeColor = System.Drawing.Color.White
        Me.BtnArabic.Location = New System.Drawing.Point(90, 33)
        Me.BtnArabic.Name = "BtnArabic"
        Me.BtnArabic.Size = New System.Drawing.Size(80, 41)
        Me.BtnArabic.TabIndex = 10
        Me.BtnArabic.Text = "LL"
        Me.BtnArabic.UseVisualStyleBackColor = False
        Me.BtnArabic.Visible = False
        '
        'Btngrp
        '
        Me.Btngrp.BackColor = System.Drawing.Color.SteelBlue
        Me.Btngrp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Btngrp.Font = New System.Drawing.Font("Calibri", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btngrp.ForeColor = System.Drawing.Color.White
        Me.Btngrp.Location = New System.Drawing.Point(90, 183)
        Me.Btngrp.Name = "Btngrp"
        Me.Btngrp.Size = New System.Drawing.Size(100, 41)
        Me.Btngrp.TabIndex = 11
        Me.Btngrp.Text = "Group Patch"
        Me.Btngrp.UseVisualStyleBackColor = False
        '
        'Patch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSteelBlue
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(284, 261)
        Me.Controls.Add(Me.Btngrp)
        Me.Controls.Add(Me.BtnArabic)
        Me.Controls.Add(Me.Pbar)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdSave)
        Me.Name = "Patch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Patch"
        Me.ResumeLayout(False)

    End Sub

    ''' <summary>
    ''' WithEvents is required by the Handles clause on cmdExit_Click.
    ''' </summary>
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    ''' <summary>
    ''' Each field is WithEvents so a Handles clause can attach to that control's events.
    ''' </summary>
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    ''' <summary>
    ''' InitializeComponent sets no Minimum or Maximum, so Pbar keeps the ProgressBar defaults of 0
    ''' and 100.
    ''' </summary>
    Friend WithEvents Pbar As System.Windows.Forms.ProgressBar
    Friend WithEvents BtnArabic As System.Windows.Forms.Button
    Friend WithEvents Btngrp As System.Windows.Forms.Button

    ''' <summary>
    ''' Close on a form shown with Show disposes it and runs Dispose above, while a form shown with
    ''' ShowDialog is only hidden.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

End Class
End Namespace
