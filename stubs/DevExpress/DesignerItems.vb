' Stands in for DevExpress (designer items of DevExpress.DataAccess, DevExpress.XtraBars navigation and
' Fluent design form, DevExpress.XtraTabbedMdi), which can't be had here: the plain members the layout code
' sets, and nothing more.
Imports System.ComponentModel

Namespace DevExpress.DataAccess.ConnectionParameters

    Public Enum MsSqlAuthorizationType
        Windows = 0
        SqlServer = 1
    End Enum

    Public Class MsSqlConnectionParameters
        Public Property AuthorizationType As MsSqlAuthorizationType
        Public Property DatabaseName As String = ""
        Public Property ServerName As String = ""
    End Class

End Namespace

Namespace DevExpress.DataAccess.Sql

    Public Class QueryParameter
        Public Property Name As String = ""
        Public Property Type As Type
        Public Property ValueInfo As String = ""
    End Class

    Public Class SqlQuery
        Public Property Name As String = ""
    End Class

    Public Class StoredProcQuery
        Inherits SqlQuery
        Public Property StoredProcName As String = ""
        Public ReadOnly Property Parameters As New List(Of QueryParameter)
    End Class

    ''' <summary>
    ''' This stub only keeps the connection, query and schema settings it is given, and never
    ''' connects or runs a query, whereas the DevExpress SqlDataSource fetches data through them.
    ''' </summary>
    Public Class SqlDataSource
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub

        Public Property ConnectionName As String = ""
        Public Property ConnectionParameters As Object
        Public Property Name As String = ""
        Public Property ResultSchemaSerializable As String = ""
        Public ReadOnly Property Queries As New List(Of SqlQuery)
    End Class

End Namespace

Namespace DevExpress.XtraBars.Navigation

    Public Enum ElementStyle
        Group = 0
        Item = 1
    End Enum

    Public Enum ScrollBarMode
        [Default] = 0
        Touch = 1
    End Enum

    Public Enum ShowFilterControl
        [Default] = 0
        Always = 1
        Never = 2
    End Enum

    Public Enum AccordionControlViewType
        Standard = 0
        HamburgerMenu = 1
    End Enum

    Public Class AccordionElementImageOptions
        Public Property Image As Image
    End Class

    Public Class AccordionControlElement
        Inherits Component
        Public Property Name As String = ""
        Public Property Text As String = ""
        Public Property Style As ElementStyle
        Public Property Expanded As Boolean
        Public ReadOnly Property ImageOptions As New AccordionElementImageOptions
        Public ReadOnly Property Elements As New List(Of AccordionControlElement)
        ''' <summary>
        ''' Nothing in this stub ever raises Click, whereas the DevExpress element raises it when
        ''' the user clicks it.
        ''' </summary>
        Public Event Click As EventHandler
    End Class

    Public Class AccordionControlSeparator
        Inherits AccordionControlElement
    End Class

    Public Class AccordionOptionsMinimizing
        Public Property NormalWidth As Integer
    End Class

    Public Class AccordionControl
        Inherits Control
        Implements ISupportInitialize
        Public ReadOnly Property Elements As New List(Of AccordionControlElement)
        Public ReadOnly Property OptionsMinimizing As New AccordionOptionsMinimizing
        Public Property ScrollBarMode As ScrollBarMode
        Public Property ShowFilterControl As ShowFilterControl
        Public Property ViewType As AccordionControlViewType

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraBars.FluentDesignSystem

    Public Class FluentDesignFormContainer
        Inherits Panel
    End Class

    Public Class FluentDesignFormControl
        Inherits Control
        Implements ISupportInitialize
        Public Property FluentDesignForm As Form

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class FluentDesignForm
        Inherits Form
        Public Property ControlContainer As FluentDesignFormContainer
        Public Property FluentDesignFormControl As FluentDesignFormControl
        Public Property NavigationControl As Control
    End Class

End Namespace

Namespace DevExpress.XtraTabbedMdi

    Public Enum SetNextMdiChildMode
        [Default] = 0
        TabControl = 1
        Windows = 2
    End Enum

    ''' <summary>
    ''' This stub stores MdiParent but does nothing with it, whereas the DevExpress manager shows
    ''' that form's MDI children as tabs.
    ''' </summary>
    Public Class XtraTabbedMdiManager
        Inherits Component
        Implements ISupportInitialize

        Public Sub New()
        End Sub

        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub

        Public Property MdiParent As Form
        Public Property SetNextMdiChildMode As SetNextMdiChildMode

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
