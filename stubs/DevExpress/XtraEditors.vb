' Stands in for DevExpress (DevExpress.XtraEditors: SimpleButton, XtraForm, PanelControl, LabelControl,
' BaseEdit and the grid's in-cell text box), which can't be had here. Each behaves as the WinForms control it
' stands for; the appearance objects the layout code sets are put on the control when it is created.
Imports DevExpress.Utils

Namespace DevExpress.XtraEditors

    Public Enum ImageLocation
        [Default] = 0
        TopCenter = 1
        TopLeft = 2
        TopRight = 3
        MiddleCenter = 4
        MiddleLeft = 5
        MiddleRight = 6
        BottomCenter = 7
        BottomLeft = 8
        BottomRight = 9
    End Enum

    Public Class SimpleButtonImageOptions
        Public Property Image As Image
        Public Property Location As ImageLocation = ImageLocation.Default
    End Class

    ''' <summary>A push button (a WinForms Button) with the appearance settings of the layout code.</summary>
    Public Class SimpleButton
        Inherits Button

        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearanceDisabled As New AppearanceObject
        Public ReadOnly Property AppearanceHovered As New AppearanceObject
        Public ReadOnly Property ImageOptions As New SimpleButtonImageOptions
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel
        Public Property ButtonStyle As DevExpress.XtraEditors.Controls.BorderStyles = DevExpress.XtraEditors.Controls.BorderStyles.Default
        Public Property ToolTip As String = ""

        Private m_Hovered As Boolean

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            ApplyLook()
        End Sub

        Protected Overrides Sub OnEnabledChanged(e As EventArgs)
            MyBase.OnEnabledChanged(e)
            ApplyLook()
        End Sub

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            MyBase.OnMouseEnter(e)
            m_Hovered = True
            ApplyLook()
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            MyBase.OnMouseLeave(e)
            m_Hovered = False
            ApplyLook()
        End Sub

        ''' <summary>Puts the appearance for the button's state (normal, hovered, disabled) on the Button.</summary>
        Private Sub ApplyLook()
            Dim ap = Appearance
            If Not Enabled AndAlso AppearanceDisabled.Options.UseBackColor Then ap = AppearanceDisabled
            If Enabled AndAlso m_Hovered AndAlso AppearanceHovered.Options.UseBackColor Then ap = AppearanceHovered
            If ap.Options.UseBackColor AndAlso ap.BackColor <> Color.Empty Then
                BackColor = ap.BackColor
                UseVisualStyleBackColor = False
            ElseIf Appearance.Options.UseBackColor AndAlso Appearance.BackColor <> Color.Empty Then
                BackColor = Appearance.BackColor
            End If
            If Appearance.Options.UseForeColor AndAlso Appearance.ForeColor <> Color.Empty Then ForeColor = Appearance.ForeColor
            If Appearance.Options.UseFont AndAlso Appearance.HasFont Then Font = Appearance.EffectiveFont(Font)
            If ImageOptions.Image IsNot Nothing AndAlso Image Is Nothing Then
                Image = ImageOptions.Image
                Select Case ImageOptions.Location
                    Case ImageLocation.MiddleLeft : ImageAlign = ContentAlignment.MiddleLeft : TextAlign = ContentAlignment.MiddleRight
                    Case ImageLocation.MiddleRight : ImageAlign = ContentAlignment.MiddleRight : TextAlign = ContentAlignment.MiddleLeft
                    Case ImageLocation.MiddleCenter : ImageAlign = ContentAlignment.MiddleCenter
                    Case Else : TextImageRelation = TextImageRelation.ImageBeforeText
                End Select
            End If
        End Sub
    End Class

    ''' <summary>A form (a WinForms Form) whose Appearance sets its colours and font when it loads.</summary>
    Public Class XtraForm
        Inherits Form

        Public ReadOnly Property Appearance As New AppearanceObject

        Protected Overrides Sub OnLoad(e As EventArgs)
            If Appearance.Options.UseBackColor AndAlso Appearance.BackColor <> Color.Empty Then BackColor = Appearance.BackColor
            If Appearance.Options.UseForeColor AndAlso Appearance.ForeColor <> Color.Empty Then ForeColor = Appearance.ForeColor
            If Appearance.Options.UseFont AndAlso Appearance.HasFont Then Font = Appearance.EffectiveFont(Font)
            MyBase.OnLoad(e)
        End Sub
    End Class

    ''' <summary>A panel (a WinForms Panel) with the editors' border styles.</summary>
    Public Class PanelControl
        Inherits Panel
        Implements System.ComponentModel.ISupportInitialize

        ''' <summary>The layout code brackets its settings with these; nothing waits on them.</summary>
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Shadows Property BorderStyle As DevExpress.XtraEditors.Controls.BorderStyles
            Get
                Return If(MyBase.BorderStyle = System.Windows.Forms.BorderStyle.None, DevExpress.XtraEditors.Controls.BorderStyles.NoBorder, DevExpress.XtraEditors.Controls.BorderStyles.Simple)
            End Get
            Set(value As DevExpress.XtraEditors.Controls.BorderStyles)
                MyBase.BorderStyle = If(value = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder, System.Windows.Forms.BorderStyle.None, System.Windows.Forms.BorderStyle.FixedSingle)
            End Set
        End Property
    End Class

    ''' <summary>A label (a WinForms Label).</summary>
    Public Class LabelControl
        Inherits Label
    End Class

    ''' <summary>An editor. The grid's ActiveEditor is one: its KeyDown reports the keys typed in the cell being edited.</summary>
    Public Class BaseEdit
        Inherits Control

        Friend Sub RaiseEditorKeyDown(e As KeyEventArgs)
            OnKeyDown(e)
        End Sub
    End Class

    ''' <summary>The text box that edits a grid cell.</summary>
    Public Class TextBoxMaskBox
        Inherits DataGridViewTextBoxEditingControl

        Friend Property OwnerEdit As BaseEdit

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If Not e.Handled Then OwnerEdit?.RaiseEditorKeyDown(e)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Enum BorderStyles
        NoBorder = 0
        Simple = 1
        Flat = 2
        HotFlat = 3
        UltraFlat = 4
        Style3D = 5
        Office2003 = 6
        [Default] = 7
    End Enum

End Namespace
