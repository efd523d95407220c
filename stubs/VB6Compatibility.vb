' Stand-in for the part of Microsoft.VisualBasic.Compatibility.VB6 that PipeCar Redux calls.
' The VB6 compatibility library is not on this machine (Mono has none); only the members the
' program's code calls are here, written from those calls.
Imports System.ComponentModel

Namespace Microsoft.VisualBasic.Compatibility.VB6

    ''' <summary>A control array of labels, filled by the designers through SetIndex.</summary>
    Public Class LabelArray
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly m_Items As New SortedDictionary(Of Short, Label)

        Public Sub New(ByVal Container As IContainer)
            If Container IsNot Nothing Then Container.Add(Me)
        End Sub

        Public Sub SetIndex(ByVal o As Label, ByVal Index As Short)
            m_Items(Index) = o
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As Label
            Get
                Return m_Items(Index)
            End Get
        End Property

        Public Function LBound() As Short
            Return m_Items.Keys.Min()
        End Function

        Public Function UBound() As Short
            Return m_Items.Keys.Max()
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A string that always holds exactly its length: cut, or padded with spaces.</summary>
    Public Class FixedLengthString
        Private ReadOnly m_Length As Integer
        Private m_Value As String

        Public Sub New(ByVal MaxChars As Integer)
            m_Length = MaxChars
            m_Value = Space(MaxChars)
        End Sub

        Public Property Value() As String
            Get
                Return m_Value
            End Get
            Set(ByVal value As String)
                m_Value = Left(value & Space(m_Length), m_Length)
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return m_Value
        End Function
    End Class

    Public Module Support
        Private Const TwipsPerPixel As Double = 15

        Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
            Return Strings.Format(Expression, Style)
        End Function

        ''' <summary>VB6 ItemData: without one set, the item's index stands for it.</summary>
        Public Function GetItemData(ByVal cb As ComboBox, ByVal Index As Integer) As Integer
            Return Index
        End Function

        Public Function PixelsToTwipsX(ByVal X As Double) As Double
            Return X * TwipsPerPixel
        End Function

        Public Function PixelsToTwipsY(ByVal Y As Double) As Double
            Return Y * TwipsPerPixel
        End Function

        Public Function TwipsToPixelsX(ByVal X As Double) As Double
            Return X / TwipsPerPixel
        End Function

        Public Function TwipsToPixelsY(ByVal Y As Double) As Double
            Return Y / TwipsPerPixel
        End Function

        Public Function GetActiveControl() As Control
            Dim f As Form = Form.ActiveForm
            If f Is Nothing Then Return Nothing
            Return f.ActiveControl
        End Function
    End Module

End Namespace
