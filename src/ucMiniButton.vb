''' <summary>
''' A user control that wraps one button and swaps its image from an image list as the mouse moves
''' over and presses it. ButtonStyle picks which set of images to use. At rest, and after mouse
''' leave or release, the button shows image 0. Hover shows the style's image 1 to 5, and press
''' shows 6 to 10. The button's Click is re-raised as ButtonClick, which the DefaultEvent attribute
''' makes the default event.
''' </summary>
<System.ComponentModel.DefaultEventAttribute("ButtonClick")> _
Public Class ucMiniButton

    Public Event ButtonClick As System.EventHandler
    ''' <summary>
    ''' Styles 1 to 5 choose their own hover and press images, and any other value falls back to
    ''' style 1's images.
    ''' </summary>
    Private styleNumber As Integer = 1
    Private textString As String = "Button1"

    Public Property ButtonStyle As Integer
        Get
            Return Me.styleNumber
        End Get
        Set(value As Integer)
            ' Only the field changes, so the shown image stays as it is until the next mouse
            ' event.
            Me.styleNumber = value
        End Set
    End Property

    Public Property ButtonText As String
        Get
            Return Me.textString
        End Get
        Set(ByVal value As String)
            Me.textString = value
            ' The button's label changes only through this setter, so the initial "Button1" is
            ' just what the getter returns until the setter is first called.
            Me.btnMyButtons.Text = value
        End Set
    End Property

    Private Sub ucMiniButton_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ButtonOnMouseOut()

    End Sub

    Private Sub btnMyButtons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMyButtons.Click
        ' The sender passed on is the inner button, not this control.
        RaiseEvent ButtonClick(sender, e)

    End Sub

    Private Sub btnMyButtons_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMyButtons.MouseEnter
        ButtonOnMouseOver()

    End Sub

    Private Sub btnMyButtons_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMyButtons.MouseLeave
        ButtonOnMouseOut()

    End Sub

    Private Sub btnMyButtons_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btnMyButtons.MouseDown
        ButtonOnClick()

    End Sub

    ''' <summary>
    ''' Release returns to the resting image even if the pointer is still over the button, so the
    ''' hover image comes back only on the next MouseEnter.
    ''' </summary>
    Private Sub btnMyButtons_MouseUp(ByVal sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles btnMyButtons.MouseUp
        ButtonOnMouseOut()

    End Sub

    Private Sub ButtonOnMouseOut()
        Me.btnMyButtons.ImageIndex = 0

    End Sub

    Private Sub ButtonOnMouseOver()
        ' Example: style 3 shows image 3 on hover, while style 7 hits Case Else and shows 1.
        Select Case styleNumber
            Case 1
                Me.btnMyButtons.ImageIndex = 1
            Case 2
                Me.btnMyButtons.ImageIndex = 2
            Case 3
                Me.btnMyButtons.ImageIndex = 3
            Case 4
                Me.btnMyButtons.ImageIndex = 4
            Case 5
                Me.btnMyButtons.ImageIndex = 5
            Case Else
                Me.btnMyButtons.ImageIndex = 1
        End Select

    End Sub

    Private Sub ButtonOnClick()
        ' The pressed image is always the hover index plus 5. For example, style 3 gives 8, and an
        ' unknown style gives 6.
        Select Case styleNumber
            Case 1
                Me.btnMyButtons.ImageIndex = 6
            Case 2
                Me.btnMyButtons.ImageIndex = 7
            Case 3
                Me.btnMyButtons.ImageIndex = 8
            Case 4
                Me.btnMyButtons.ImageIndex = 9
            Case 5
                Me.btnMyButtons.ImageIndex = 10
            Case Else
                Me.btnMyButtons.ImageIndex = 6
        End Select

    End Sub

End Class
