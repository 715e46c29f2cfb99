' Shows a 0 to 5 star rating as a picture and exposes it as StarLevelCount, the default binding
' property. Setting StarLevelCount pushes the number into StarLevel, whose ValueChanged handler
' picks the matching image and writes the number back through the same setter. OnlyRead enables or
' disables StarLevel.
Imports System.ComponentModel
Imports DevExpress.XtraEditors

<DefaultBindingProperty("StarLevelCount"), ToolboxBitmap(GetType(StarsLevel))> Public Class StarsLevel
    Inherits DevExpress.XtraEditors.XtraUserControl
    Private StarLevelNum As Integer = 0
    Private OnlyReadValue As Boolean = False

    Public Property StarLevelCount() As Integer
        Get
            StarLevelCount = StarLevelNum
        End Get
        Set(ByVal value As Integer)
            StarLevelNum = value
            ' This assignment can raise StarLevel.ValueChanged, and that handler is what refreshes
            ' the picture.
            StarLevel.Value = StarLevelNum
        End Set
    End Property
    Public Property OnlyRead() As Boolean
        Get
            OnlyRead = OnlyReadValue
        End Get
        Set(ByVal value As Boolean)
            OnlyReadValue = value
            StarLevel.Enabled = Not OnlyReadValue
        End Set
    End Property

    Private Sub StarLevel_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StarLevel.ValueChanged
        ' Values outside 0 to 5 match no case, so the picture stays as it was.
        Select Case StarLevel.Value
            Case 0
                PicStar.Image = My.Resources.Stars0
                StarLevelCount = 0
            Case 1
                PicStar.Image = My.Resources.Stars1
                StarLevelCount = 1
            Case 2
                PicStar.Image = My.Resources.Stars2
                StarLevelCount = 2
            Case 3
                PicStar.Image = My.Resources.Stars3
                StarLevelCount = 3
            Case 4
                PicStar.Image = My.Resources.Stars4
                StarLevelCount = 4
            Case 5
                PicStar.Image = My.Resources.Stars5
                StarLevelCount = 5
        End Select
    End Sub

    ''' <summary>
    ''' Clicking the control's background moves focus to the rating editor.
    ''' </summary>
    Private Sub StarsLevel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        StarLevel.Focus()
    End Sub
End Class
