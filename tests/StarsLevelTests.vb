Imports System.ComponentModel
Imports System.Data
Imports System.Reflection
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.ApplicationServices
Imports NormeRio
Imports Xunit

Public Class StarsLevelTests

    ' The blank placeholder for StarsN is 15 × (N+1) pixels wide.
    Private Shared Function ShownStars(ByVal stars As StarsLevel) As Integer
        ' Integer division is used, so a 60-pixel image gives 60 \ 15 - 1 = 3 and a 15-pixel image
        ' gives 0.
        Return stars.PicStar.Image.Width \ 15 - 1
    End Function

    ' Calls a protected On... method, as a person's click or key does.
    Private Shared Sub Raise(ByVal target As Object, ByVal name As String, ByVal e As EventArgs)
        ' GetMethod searches only non-public instance methods and needs the exact name; a wrong
        ' name gives Nothing, and Invoke then throws NullReferenceException.
        target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {e})
    End Sub

    <Fact>
    Public Sub CountSetInCodeMovesSpinAndPicture()
        Dim stars As New StarsLevel
        stars.StarLevelCount = 3
        Assert.Equal(3D, stars.StarLevel.Value)
        Assert.Equal(3, ShownStars(stars))
        stars.StarLevelCount = 5
        Assert.Equal(5, ShownStars(stars))
        ' The count keeps 7 while the picture stays at five stars, so the property is not clamped
        ' but the image is capped.
        stars.StarLevelCount = 7
        Assert.Equal(7, stars.StarLevelCount)
        Assert.Equal(5, ShownStars(stars))
    End Sub

    <Fact>
    Public Sub SpinButtonsAndTypedTextMoveCountAndPictureWithinZeroToFive()
        Dim stars As New StarsLevel
        ' Typed text goes to the edit box that UpDownBase hosts among its child controls, so the
        ' test writes to that box.
        Dim box As TextBox = stars.StarLevel.Controls.OfType(Of TextBox)().Single()
        stars.StarLevel.UpButton()
        stars.StarLevel.UpButton()
        Assert.Equal(2, stars.StarLevelCount)
        Assert.Equal(2, ShownStars(stars))
        box.Text = "9"
        ' Return makes UpDownBase validate the text through the stub's ValidateEditText, which
        ' clamps 9 to Properties.MaxValue; the expected 5 depends on that maximum being 5.
        Raise(box, "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Return)))
        Assert.Equal(5, stars.StarLevelCount)
        ' At 5, InRange clamps 6 back to 5, so neither the count nor the picture changes.
        stars.StarLevel.UpButton()
        Assert.Equal(5, ShownStars(stars))
        box.Text = "1"
        Raise(box, "OnKeyPress", New KeyPressEventArgs(ChrW(Keys.Return)))
        Assert.Equal(1, ShownStars(stars))
        ' From 1, the first press gives 0 and InRange holds the second press at 0.
        stars.StarLevel.DownButton()
        stars.StarLevel.DownButton()
        Assert.Equal(0, stars.StarLevelCount)
        Assert.Equal(0, ShownStars(stars))
    End Sub

    <Fact>
    Public Sub OnlyReadDisablesSpinWhileThePictureShows()
        ' The initializer assigns after the constructor, in order, so the count is set before
        ' OnlyRead.
        Dim stars As New StarsLevel With {.StarLevelCount = 2, .OnlyRead = True}
        Assert.False(stars.StarLevel.Enabled)
        Assert.True(stars.PicStar.Enabled)
        Assert.Equal(2, ShownStars(stars))
        stars.OnlyRead = False
        Assert.True(stars.StarLevel.Enabled)
    End Sub

    <Fact>
    Public Sub BoundColumnShowsAndChangedCountIsWrittenBack()
        Dim table As New DataTable
        table.Columns.Add("Stars", GetType(Integer))
        table.Rows.Add(3)
        Using form As New Form
            Dim stars As New StarsLevel
            form.Controls.Add(stars)
            ' The property name comes from the DefaultBindingProperty attribute, so the test binds
            ' whatever property StarsLevel declares.
            Dim bound As String = TypeDescriptor.GetAttributes(stars).OfType(Of DefaultBindingPropertyAttribute)().Single().Name
            stars.DataBindings.Add(bound, table, "Stars")
            form.Show()
            Assert.Equal(3, stars.StarLevelCount)
            Assert.Equal(3, ShownStars(stars))
            stars.StarLevel.UpButton()
            ' A binding writes back on validation by default, and OnValidating raises Validating
            ' the way focus leaving the control would, so row 0 becomes 3 + 1 = 4.
            Raise(stars, "OnValidating", New CancelEventArgs)
            Assert.Equal(4, CInt(table.Rows(0)("Stars")))
        End Using
    End Sub

    <Fact>
    Public Sub ClickFocusesTheSpinEditor()
        Using form As New Form
            Dim other As New TextBox
            Dim stars As New StarsLevel
            form.Controls.AddRange({other, stars})
            form.Show()
            ' Focus can move only because the form has been shown.
            other.Focus()
            Assert.False(stars.StarLevel.ContainsFocus)
            Raise(stars, "OnClick", EventArgs.Empty)
            Assert.True(stars.StarLevel.ContainsFocus)
        End Using
    End Sub

    <Fact>
    Public Sub ProgramStartsMainFormWithStarsLevelAtZero()
        Dim app As New Global.NormeRio.My.MyApplication
        ' OnCreateMainForm is protected, so it is invoked by reflection; the call builds the main
        ' form without running the message loop.
        GetType(WindowsFormsApplicationBase).GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        ' Single looks only at the form's direct children and requires exactly one StarsLevel
        ' among them.
        Dim stars As StarsLevel = app.ApplicationContext.MainForm.Controls.OfType(Of StarsLevel)().Single()
        Assert.Equal(0, stars.StarLevelCount)
        Assert.Equal(0, ShownStars(stars))
    End Sub
End Class
