' Stand-in for the DevComponents DotNetBar controls, which are commercial and not to be had here.
' LabelX, TextBoxX, ComboBoxEx and ButtonX are a Label, TextBox, ComboBox and Button carrying the
' extra properties the frmKOCES designer sets.
Imports System.Drawing
Imports System.Windows.Forms

Namespace DevComponents.DotNetBar
    Public Enum eCornerType
        [Default]
        Square
        Rounded
    End Enum

    Public Enum eDotNetBarStyle
        OfficeXP = 0
        Office2007 = 8
        StyleManagerControlled = 9
    End Enum

    Public Enum eButtonColor
        [Default]
        BlueWithBackground
    End Enum

    Public Class ElementStyle
        Public Property [Class] As String
        Public Property CornerType As eCornerType
    End Class

    Public Class RoundRectangleShapeDescriptor
        Public ReadOnly Property CornerSize As Integer

        Public Sub New(cornerSize As Integer)
            Me.CornerSize = cornerSize
        End Sub
    End Class

    Public Class LabelX
        Inherits Label
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property Symbol As String
        Public Property SymbolSize As Single

        Public Sub New()
            TextAlign = ContentAlignment.MiddleLeft
        End Sub
    End Class

    Public Class ButtonX
        Inherits Button
        Public Property ColorTable As eButtonColor
        Public Property Shape As RoundRectangleShapeDescriptor
        Public Property Style As eDotNetBarStyle
        Public Property Symbol As String
        Public Property SymbolSize As Single
        Public Property SymbolColor As Color
    End Class
End Namespace

Namespace DevComponents.DotNetBar.Controls
    Public Class TextBoxX
        Inherits TextBox
        Public ReadOnly Property Border As New ElementStyle
        Public Property DisabledBackColor As Color
        Public Property PreventEnterBeep As Boolean
    End Class

    ''' <summary>The designer makes it owner-drawn, so it draws each item's text itself.</summary>
    Public Class ComboBoxEx
        Inherits ComboBox
        Public Property Style As eDotNetBarStyle

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 Then
                TextRenderer.DrawText(e.Graphics, GetItemText(Items(e.Index)), Font, e.Bounds, e.ForeColor, TextFormatFlags.VerticalCenter)
            End If
            MyBase.OnDrawItem(e)
        End Sub
    End Class
End Namespace
