' Stand-in for the DevExpress look-and-feel and appearance types: the settings the forms make are
' kept as values; plain WinForms draws the controls.
Namespace LookAndFeel

    Public Enum LookAndFeelStyle
        Skin
        Flat
        Office2003
    End Enum

    Public Class UserLookAndFeel
        Public Property SkinName As String = String.Empty
        Public Property Style As LookAndFeelStyle = LookAndFeelStyle.Skin
        Public Property UseDefaultLookAndFeel As Boolean = True
    End Class

    ''' <summary>
    ''' Setting SkinName or Style here changes no control in this stub, whereas the DevExpress
    ''' default look and feel applies to all of the application's DevExpress controls.
    ''' </summary>
    Public Class DefaultLookAndFeel
        Inherits Component

        Public ReadOnly Property LookAndFeel As New UserLookAndFeel

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
    End Class

End Namespace

Namespace Utils

    Public Enum WordWrap
        [Default]
        Wrap
        NoWrap
    End Enum

    Public Class TextOptions
        Public Property WordWrap As WordWrap = WordWrap.Default
    End Class

    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseImage As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class AppearanceObject
        Public Property BackColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property Font As Font
        Public Property Image As Image
        Public Property ImageList As Object
        Public Property ImageIndex As Integer = -1
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions
    End Class

End Namespace
