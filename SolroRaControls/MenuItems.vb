Namespace SolroRa.ControlsV

    ''' <summary>A menu item that acts as a radio button: checking it unchecks the radio items beside it.</summary>
    Public Class ToolStripRadioButtonMenuItem
        Inherits ToolStripMenuItem

        Public Sub New()
            CheckOnClick = True
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            ' A click on the checked item keeps it checked.
            If Checked Then
                MyBase.OnClick(e)
                Checked = True
            Else
                MyBase.OnClick(e)
            End If
        End Sub

        Protected Overrides Sub OnCheckedChanged(ByVal e As EventArgs)
            MyBase.OnCheckedChanged(e)
            If Not Checked OrElse Owner Is Nothing Then Return
            For Each item As ToolStripItem In Owner.Items
                Dim radio As ToolStripRadioButtonMenuItem = TryCast(item, ToolStripRadioButtonMenuItem)
                If radio IsNot Nothing AndAlso radio IsNot Me Then radio.Checked = False
            Next
        End Sub
    End Class

    ''' <summary>A menu item with a second text drawn grey at its right; as a Header it is a bold caption that cannot be clicked.</summary>
    Public Class ToolStripMenuItemEx
        Inherits ToolStripMenuItem

        Private _extraText As String = String.Empty
        Private _header As Boolean

        Public Sub New(ByVal text As String)
            MyBase.New(text)
        End Sub

        Public Property ExtraText As String
            Get
                Return _extraText
            End Get
            Set(ByVal value As String)
                _extraText = If(value, String.Empty)
                Invalidate()
            End Set
        End Property

        Public Property Header As Boolean
            Get
                Return _header
            End Get
            Set(ByVal value As Boolean)
                _header = value
                Font = New Font(Font, If(value, FontStyle.Bold, FontStyle.Regular))
            End Set
        End Property

        Public Overrides Function GetPreferredSize(ByVal constrainingSize As Size) As Size
            Dim size As Size = MyBase.GetPreferredSize(constrainingSize)
            If _extraText.Length > 0 Then size.Width += TextRenderer.MeasureText(_extraText, Font).Width + 12
            Return size
        End Function

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            If Not _header Then MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _extraText.Length = 0 Then Return
            Dim area As New Rectangle(0, 0, Width - If(HasDropDownItems, 20, 6), Height)
            TextRenderer.DrawText(e.Graphics, _extraText, Font, area, SystemColors.GrayText, TextFormatFlags.Right Or TextFormatFlags.VerticalCenter)
        End Sub
    End Class

End Namespace
