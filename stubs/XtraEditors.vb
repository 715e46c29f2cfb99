' Stand-in for DevExpress.XtraEditors, which no registry here serves: a small working replacement
' on Windows Forms controls, with only the members that StarsLevel calls.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.XtraEditors.Controls

Public Class XtraUserControl
    Inherits UserControl
End Class

''' <summary>A spin box whose buttons and typed entry keep to 0..Properties.MaxValue; a value set in code is kept as it is.</summary>
Public Class SpinEdit
    Inherits UpDownBase
    Private ValueNum As Decimal
    Public Event ValueChanged As EventHandler
    Public ReadOnly Property Properties As New SpinEditProperties

    Public Property Value() As Decimal
        Get
            Return ValueNum
        End Get
        Set(ByVal newValue As Decimal)
            Dim changed As Boolean = newValue <> ValueNum
            ValueNum = newValue
            UpdateEditText()
            If changed Then RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Set
    End Property

    Public Property EditValue() As Object
        Get
            Return Value
        End Get
        Set(ByVal newValue As Object)
            Value = CDec(newValue)
        End Set
    End Property

    ''' <summary>
    ''' The lower bound here is fixed at 0 and Properties.IsFloatValue is never read, so a typed
    ''' fraction such as 2.5 is kept. In DevExpress the lower bound comes from a MinValue property,
    ''' and IsFloatValue False limits the editor to whole numbers.
    ''' </summary>
    Private Function InRange(ByVal number As Decimal) As Decimal
        Return Math.Min(Math.Max(number, 0D), Properties.MaxValue)
    End Function

    Public Overrides Sub UpButton()
        Value = InRange(Value + 1)
    End Sub

    Public Overrides Sub DownButton()
        Value = InRange(Value - 1)
    End Sub

    Protected Overrides Sub ValidateEditText()
        Dim typed As Decimal
        UserEdit = False
        If Decimal.TryParse(Text, typed) Then Value = InRange(typed) Else UpdateEditText()
    End Sub

    Protected Overrides Sub UpdateEditText()
        ChangingText = True
        Text = Value.ToString(Properties.Mask.EditMask)
        ChangingText = False
    End Sub
End Class

Public Class SpinEditProperties
    Implements ISupportInitialize
    Public ReadOnly Property Buttons As New List(Of EditorButton)
    Public Property IsFloatValue As Boolean
    Public ReadOnly Property Mask As New MaskProperties
    Public Property MaxValue As Decimal
    Public Property NullText As String
    Public Property SpinStyle As SpinStyles

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class

Public Class MaskProperties
    Public Property EditMask As String
End Class

''' <summary>Shows the image set through EditValue or Image.</summary>
Public Class PictureEdit
    Inherits PictureBox
    Public ReadOnly Property Properties As New PictureEditProperties(Me)

    Public Property EditValue() As Object
        Get
            Return Image
        End Get
        Set(ByVal newValue As Object)
            Image = newValue
        End Set
    End Property
End Class

''' <summary>The settings take effect at EndInit where a PictureBox has the like (its border is None already).</summary>
Public Class PictureEditProperties
    Implements ISupportInitialize
    Private ReadOnly Owner As PictureEdit
    Public Property AllowFocused As Boolean
    Public ReadOnly Property Appearance As New AppearanceProperties
    Public Property BorderStyle As BorderStyles
    Public Property NullText As String
    Public Property PictureAlignment As ContentAlignment
    Public Property [ReadOnly] As Boolean
    Public Property ShowMenu As Boolean
    Public Property SizeMode As PictureSizeMode

    Public Sub New(ByVal owner As PictureEdit)
        Me.Owner = owner
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    ''' <summary>
    ''' Only the back color is applied, and only when EndInit runs. SizeMode, PictureAlignment,
    ''' BorderStyle, ReadOnly, ShowMenu and NullText are stored but have no effect, unlike
    ''' DevExpress, where they change how the image is shown.
    ''' </summary>
    Public Sub EndInit() Implements ISupportInitialize.EndInit
        If Appearance.Options.UseBackColor Then Owner.BackColor = Appearance.BackColor
    End Sub
End Class

Public Class AppearanceProperties
    Public Property BackColor As Color
    Public ReadOnly Property Options As New AppearanceOptions
End Class

Public Class AppearanceOptions
    Public Property UseBackColor As Boolean
End Class

Namespace Controls
    Public Class EditorButton
    End Class

    Public Enum SpinStyles
        Vertical
    End Enum

    Public Enum BorderStyles
        NoBorder
    End Enum

    Public Enum PictureSizeMode
        Squeeze
    End Enum
End Namespace
