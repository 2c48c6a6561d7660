''' <summary>
''' A header bar control whose properties forward the title color, title text, "go to" text and
''' button visibility to its child controls. Its click handlers turn clicks on the back, exit,
''' minimize and maximize controls into request events, so the hosting code decides what each one
''' does. Pressing and dragging on the bar's background, title label or "go to" label moves mMain.
''' The mouse-down handler records the cursor's offset from mMain's top-left corner, the move
''' handler applies it, and mouse-up ends the drag.
''' </summary>
Public Class Header

#Region "Required"

    ''' <summary>
    ''' Gets or sets color.
    ''' </summary>
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.DefaultValue(True)> _
    Public Property HeaderBackColor() As Color
        Get
            ' The header color is stored only as lblTitle's BackColor, so reading it returns
            ' whatever that label currently shows.
            Return Me.lblTitle.BackColor
        End Get

        Set(value As Color)
            Me.lblTitle.BackColor = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets visibility of the back button.
    ''' </summary>
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.DefaultValue(True)> _
    Public Property BackButtonVisible() As Boolean
        Get
            Return Me.pictureBoxBack.Visible
        End Get

        Set(value As Boolean)
            Me.pictureBoxBack.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets visibility of the minimize button.
    ''' </summary>
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.DefaultValue(True)> _
    Public Property MinimizeButtonVisible() As Boolean
        Get
            Return Me.MinimizeBox.Visible
        End Get

        Set(value As Boolean)
            Me.MinimizeBox.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets visibility of the maximize button.
    ''' </summary>
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.DefaultValue(True)> _
    Public Property MaximizeButtonVisible() As Boolean
        Get
            Return Me.MaximizeBox.Visible
        End Get

        Set(value As Boolean)
            Me.MaximizeBox.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets visibility of the Go To label.
    ''' </summary>
    <System.ComponentModel.Browsable(True)> _
<System.ComponentModel.DefaultValue(True)> _
    Public Property GoToVisible() As Boolean
        Get
            Return Me.lblGoTo.Visible
        End Get

        Set(value As Boolean)
            Me.lblGoTo.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets label Title.
    ''' </summary>
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.DefaultValue("Title")> _
    Public Property Title() As String
        Get
            Return Me.lblTitle.Text
        End Get

        Set(value As String)
            Me.lblTitle.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets label GoToPage.
    ''' </summary>
    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.DefaultValue( _
    "Go To")> _
    Public Property GoToPage() As String
        Get
            Return Me.lblGoTo.Text
        End Get

        Set(value As String)
            Me.lblGoTo.Text = value
        End Set
    End Property

#End Region

#Region "Actions"

    Private Sub bBack_Click(sender As Object, e As EventArgs) Handles pictureBoxBack.Click
        ' Every request event passes Nothing as its EventArgs, so handlers should use only the
        ' sender.
        RaiseEvent BackRequest(Me, Nothing)
    End Sub

    Private Sub bExit_Click(sender As Object, e As EventArgs) Handles ExitBox.Click
        RaiseEvent ExitRequest(Me, Nothing)
    End Sub

    Private Sub bMinimize_Click(sender As Object, e As EventArgs) Handles MinimizeBox.Click
        RaiseEvent MinimizeRequest(Me, Nothing)
    End Sub

    Private Sub bMaximize_Click(sender As Object, e As EventArgs) Handles MaximizeBox.Click
        RaiseEvent MaximizeRequest(Me, Nothing)
    End Sub

    Public Event BackRequest As EventHandler

    Public Event HomeRequest As EventHandler

    Public Event ExitRequest As EventHandler

    Public Event MinimizeRequest As EventHandler

    Public Event MaximizeRequest As EventHandler

    Public Event HeaderMouseDown(ByVal sender As Object, ByVal e As Integer)

    Public Event HeaderMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    Public Event HeaderMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

#End Region

#Region "Drag"

    ''' <summary>
    ''' posX and posY hold the cursor's screen position minus mMain's Left and Top, taken at
    ''' mouse-down; drag is true only between a mouse-down and the next mouse-up on the same three
    ''' sources.
    ''' </summary>
    Private posX, posY As Integer
    Dim drag As Boolean

    ''' <summary>
    ''' Releasing the button over the background or either label stops the drag.
    ''' </summary>
    Private Sub Header_MouseUp(sender As Object, e As MouseEventArgs) Handles MyBase.MouseUp, lblTitle.MouseUp, lblGoTo.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' While dragging, mMain is placed so the cursor keeps its original offset. For example, with
    ''' mMain.Left at 100 and the cursor at X 130 on mouse-down, posX is 30; when the cursor reaches
    ''' X 200, Left becomes 170.
    ''' </summary>
    Private Sub Header_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove, lblTitle.MouseMove, lblGoTo.MouseMove
        If drag Then
            mMain.Top = Cursor.Position.Y - posY
            mMain.Left = Cursor.Position.X - posX
        End If

        ' The cursor is reset on every move, whether or not a drag is in progress.
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Cursor.Position is in screen coordinates, so the offset does not depend on which child
    ''' control was clicked. It must be captured here, before any move event uses posX and posY.
    ''' </summary>
    Private Sub Header_HeaderMouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown, lblTitle.MouseDown, lblGoTo.MouseDown
        drag = True
        posX = Cursor.Position.X - mMain.Left
        posY = Cursor.Position.Y - mMain.Top
    End Sub
#End Region

End Class
