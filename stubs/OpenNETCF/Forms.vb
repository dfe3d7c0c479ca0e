' Stand-in for the controls of the OpenNETCF Smart Device Framework (OpenNETCF.Windows.Forms):
' each is the matching System.Windows.Forms control with the members that IconXT's forms set.
Namespace Windows.Forms

    Public Enum CharacterCasing
        Normal
        Upper
        Lower
    End Enum

    Public Class TextBox2
        Inherits Global.System.Windows.Forms.TextBox

        Public Shadows Property CharacterCasing() As CharacterCasing
            Get
                Return CType(MyBase.CharacterCasing, CharacterCasing)
            End Get
            Set(ByVal value As CharacterCasing)
                MyBase.CharacterCasing = CType(value, Global.System.Windows.Forms.CharacterCasing)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A list whose items are ListItem objects: Items.Add takes the text, Items(i).Text gives it back.
    ''' </summary>
    Public Class ListBox2
        Inherits Global.System.Windows.Forms.ListBox

        Private pItems As New ListItemCollection(MyBase.Items)
        ''' <summary>
        ''' These colours, the image list and the three switches are only stored and never read, so
        ''' items draw as in a plain ListBox; in OpenNETCF's ListBox2 they change how rows are
        ''' painted.
        ''' </summary>
        Public EvenItemColor, LineColor As Color
        Public ImageList As Global.System.Windows.Forms.ImageList
        Public ShowLines, ShowScrollbar, WrapText As Boolean

        Public Shadows ReadOnly Property Items() As ListItemCollection
            Get
                Return pItems
            End Get
        End Property

        Public Class ListItemCollection
            Private shown As ObjectCollection

            Public Sub New(ByVal shown As ObjectCollection)
                Me.shown = shown
            End Sub

            Public Function Add(ByVal text As String) As ListItem
                Dim item As New ListItem With {.Text = text}
                shown.Add(item)
                Return item
            End Function

            Default Public ReadOnly Property Item(ByVal index As Integer) As ListItem
                Get
                    Return CType(shown(index), ListItem)
                End Get
            End Property

            Public ReadOnly Property Count() As Integer
                Get
                    Return shown.Count
                End Get
            End Property
        End Class
    End Class

    Public Class ListItem
        Public Text As String

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    ''' <summary>
    ''' Draws the value, or the value in percent, over the bar when asked to.
    ''' </summary>
    Public Class ProgressBar2
        Inherits Global.System.Windows.Forms.ProgressBar

        ''' <summary>
        ''' BarColor and BorderStyle are stored but never read here, whereas OpenNETCF's
        ''' ProgressBar2 paints with them.
        ''' </summary>
        Public BarColor As Color
        Public BorderStyle As Global.System.Windows.Forms.BorderStyle
        Public ShowValueText, ShowPercentValueText As Boolean

        Protected Overrides Sub OnPaint(ByVal e As Global.System.Windows.Forms.PaintEventArgs)
            MyBase.OnPaint(e)
            Dim text As String = ""
            If ShowPercentValueText AndAlso Maximum > Minimum Then
                text = CInt(100 * (Value - Minimum) / (Maximum - Minimum)) & " %"
            ElseIf ShowValueText Then
                text = Value.ToString
            End If
            Dim size As SizeF = e.Graphics.MeasureString(text, Font)
            e.Graphics.DrawString(text, Font, Brushes.Black, (Width - size.Width) / 2, (Height - size.Height) / 2)
        End Sub
    End Class

    Public Class CheckBox2
        Inherits Global.System.Windows.Forms.CheckBox

        Public CheckBoxColor As Color
    End Class

    Public Class PictureBox2
        Inherits Global.System.Windows.Forms.PictureBox

        Public TransparentColor As Color
    End Class

End Namespace
