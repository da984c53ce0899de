' Formats a serial key as it is typed, appending a dash each time the text grows to the end of a
' segment. It shows a gray italic placeholder while the box is empty and unfocused. OldCharNumber
' keeps the length after the last change so OnTextChanged can tell typing from deleting, and after
' a deletion no dash is added until the text grows again.
Imports System.Windows.Forms
Imports System.Drawing

<ToolboxBitmap(GetType(TextBox))>
Partial Public Class SerialTextbox

    Dim CharRemoved As Boolean = False
    Dim OldCharNumber As Integer = 0

    Private _CharsPerSegment As Integer = 5
    Private _BackgroundText As String = "Produktschlüssel hier eingeben"

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        MyBase.OnTextChanged(e)

        If OldCharNumber > Me.Text.Length Then
            CharRemoved = True
        ElseIf OldCharNumber < Me.Text.Length Then
            CharRemoved = False
        End If

        If CharRemoved = False Then
            ' Break lengths are n, 2n+1, 3n+2 and 4n+3 for n characters per segment, so 5 gives 5,
            ' 11, 17 and 23, and at most four dashes are added. The dash moves the length one past
            ' the break, which matches none of them, so a repeated call adds no second dash.
            If Me.Text.Length = CharsPerSegment OrElse Me.Text.Length = CharsPerSegment + 1 + CharsPerSegment OrElse Me.Text.Length = CharsPerSegment + 2 + (CharsPerSegment + CharsPerSegment) OrElse Me.Text.Length = CharsPerSegment + 3 + (CharsPerSegment + CharsPerSegment + CharsPerSegment) Then
                Me.AppendText("-")
            End If
        End If

        OldCharNumber = Me.Text.Length
    End Sub

    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        MyBase.OnGotFocus(e)

        If Me.Text = Me.BackgroundText Then
            Me.Text = Nothing
            Me.ForeColor = Color.Black
            Me.Font = New Font("Segoe UI", 9)
        End If
    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
        MyBase.OnLostFocus(e)

        ' Comparing a String with Nothing by = is also True for an empty string, so clearing the
        ' text brings the placeholder back.
        If Me.Text = Nothing Then
            Me.Text = Me.BackgroundText
            Me.ForeColor = Color.Gray
            Me.Font = New Font("Segoe UI", 9, FontStyle.Italic)
        End If
    End Sub

    Public Property CharsPerSegment As Integer
        Get
            Return _CharsPerSegment
        End Get

        Set(value As Integer)
            _CharsPerSegment = value
            ' Re-runs the dash check on the current text so a new segment length applies at once.
            OnTextChanged(New EventArgs())
        End Set
    End Property

    Public Property BackgroundText As String
        Get
            Return _BackgroundText
        End Get

        Set(value As String)
            _BackgroundText = value
        End Set
    End Property
End Class
