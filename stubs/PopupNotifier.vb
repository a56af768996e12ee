''' <summary>
''' Stand-in for the third-party PopupNotifier control, which NuGet does not serve: the properties
''' the designer sets, Popup(), Click and Hide(). Popup shows a small borderless window with the
''' title and content text in the designer's colours, in the screen's lower right corner.
''' </summary>
Public Class PopupNotifier
    Inherits System.ComponentModel.Component

    Public Event Click As EventHandler

    Public Property BodyColor As Color = SystemColors.Control
    Public Property ButtonHoverColor As Color
    Public Property ContentColor As Color = SystemColors.ControlText
    Public Property ContentFont As Font = SystemFonts.DefaultFont
    Public Property ContentText As String = ""
    Public Property HeaderColor As Color = SystemColors.ActiveCaption
    ''' <summary>
    ''' Image, ImagePosition, ImageSize, the hover colours and OptionsMenu are stored but never used
    ''' by Popup here, whereas the real control draws the image and its close and options buttons
    ''' with them.
    ''' </summary>
    Public Property Image As Image
    Public Property ImagePosition As Point
    Public Property ImageSize As Size
    Public Property LinkHoverColor As Color
    Public Property OptionsMenu As ContextMenuStrip
    Public Property Size As New Size(300, 100)
    Public Property TextPadding As Padding
    Public Property TitleColor As Color = SystemColors.ControlText
    Public Property TitleFont As Font = SystemFonts.CaptionFont
    Public Property TitleText As String = ""

    Private WithEvents PopupForm As Form

    Public Sub Popup()
        Hide()
        PopupForm = New Form With {.FormBorderStyle = FormBorderStyle.None, .ShowInTaskbar = False, .TopMost = True,
            .StartPosition = FormStartPosition.Manual, .Size = Size, .BackColor = BodyColor}
        Dim title As New Label With {.Text = TitleText, .ForeColor = TitleColor, .BackColor = HeaderColor, .Font = TitleFont, .Dock = DockStyle.Top, .AutoSize = False, .Height = TitleFont.Height + 8}
        Dim content As New Label With {.Text = ContentText, .ForeColor = ContentColor, .Font = ContentFont, .Dock = DockStyle.Fill, .Padding = TextPadding}
        AddHandler title.Click, AddressOf PopupForm_Click
        AddHandler content.Click, AddressOf PopupForm_Click
        PopupForm.Controls.Add(content)
        PopupForm.Controls.Add(title)
        Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
        PopupForm.Location = New Point(area.Right - PopupForm.Width - 10, area.Bottom - PopupForm.Height - 10)
        PopupForm.Show()
    End Sub

    Public Sub Hide()
        If PopupForm IsNot Nothing Then PopupForm.Dispose()
        PopupForm = Nothing
    End Sub

    Private Sub PopupForm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PopupForm.Click
        RaiseEvent Click(Me, e)
    End Sub
End Class
