' Stand-in for Microsoft.VisualBasic.Compatibility (namespace VB6), which can't be had here.
' Only the members that the program calls: the control arrays of its forms, and the VB6 helper
' functions Format, TwipsToPixelsX/Y, PixelsToTwipsX/Y, TabLayout and FixedLengthString.
Imports System.ComponentModel
Imports System.Collections.Generic
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Module Support
        ' 15 twips to a pixel (96 dpi), as the forms' own drawing code assumes.
        Public Function TwipsToPixelsX(ByVal X As Double) As Single
            Return CSng(X / 15)
        End Function
        Public Function TwipsToPixelsY(ByVal Y As Double) As Single
            Return CSng(Y / 15)
        End Function
        Public Function PixelsToTwipsX(ByVal X As Double) As Single
            Return CSng(X * 15)
        End Function
        Public Function PixelsToTwipsY(ByVal Y As Double) As Single
            Return CSng(Y * 15)
        End Function

        ' Print's comma layout: the items separated by tabs.
        Public Function TabLayout(ByVal ParamArray Args() As Object) As String
            Return String.Join(vbTab, Args)
        End Function

        ' VB6 Format: numbers as VB formats them; dates with VB6's letters, where m is the minute
        ' after h or before s and the month elsewhere, h is the 24-hour hour and n the minute.
        Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
            If Not TypeOf Expression Is Date Then Return Strings.Format(Expression, Style)
            Dim net As New System.Text.StringBuilder, i As Integer = 0, lastLetter As Char = " "c
            Do While i < Style.Length
                Dim c As Char = Char.ToLower(Style(i))
                Dim n As Integer = 1
                Do While i + n < Style.Length AndAlso Char.ToLower(Style(i + n)) = c
                    n += 1
                Loop
                Select Case c
                    Case "y"c, "d"c, "s"c
                        net.Append(New String(c, n))
                    Case "h"c
                        net.Append(New String("H"c, Math.Min(n, 2)))
                    Case "n"c
                        net.Append(New String("m"c, Math.Min(n, 2)))
                    Case "m"c
                        Dim nextLetter As Char = " "c
                        For j As Integer = i + n To Style.Length - 1
                            If Char.IsLetter(Style(j)) Then nextLetter = Char.ToLower(Style(j)) : Exit For
                        Next
                        If lastLetter = "h"c OrElse nextLetter = "s"c Then
                            net.Append(New String("m"c, Math.Min(n, 2)))
                        Else
                            net.Append(New String("M"c, n))
                        End If
                    Case Else
                        net.Append(If(c = "/"c OrElse c = ":"c, c.ToString(), "\" & Style(i)))
                        n = 1
                End Select
                If Char.IsLetter(c) Then lastLetter = c
                i += n
            Loop
            ' A format of one letter is a standard .NET format; "%" makes it a custom one.
            Return CDate(Expression).ToString(If(net.Length = 1, "%", "") & net.ToString())
        End Function
    End Module

    Public Class FixedLengthString
        Private ReadOnly m_Value As String
        Public Sub New(ByVal MaxChars As Integer)
            m_Value = New String(" "c, MaxChars)
        End Sub
    End Class

    ''' <summary>A VB6 control array: controls joined under one name by index, with their events.</summary>
    Public MustInherit Class BaseControlArray(Of T As Control)
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly m_Controls As New SortedDictionary(Of Short, T)
        Public Event Click As EventHandler
        Public Event CheckedChanged As EventHandler
        Public Event CheckStateChanged As EventHandler
        Public Event TextChanged As EventHandler
        Public Event Leave As EventHandler

        Protected Sub New(ByVal Container As IContainer)
            Container.Add(Me)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As T
            Get
                Return m_Controls(Index)
            End Get
        End Property

        Public Sub SetIndex(ByVal Ctl As T, ByVal Index As Short)
            m_Controls(Index) = Ctl
            AddHandler Ctl.Click, Sub(s, e) RaiseEvent Click(s, e)
            AddHandler Ctl.TextChanged, Sub(s, e) RaiseEvent TextChanged(s, e)
            AddHandler Ctl.Leave, Sub(s, e) RaiseEvent Leave(s, e)
            If TypeOf Ctl Is RadioButton Then AddHandler CType(CObj(Ctl), RadioButton).CheckedChanged, Sub(s, e) RaiseEvent CheckedChanged(s, e)
            If TypeOf Ctl Is CheckBox Then AddHandler CType(CObj(Ctl), CheckBox).CheckStateChanged, Sub(s, e) RaiseEvent CheckStateChanged(s, e)
        End Sub

        Public Function GetIndex(ByVal Ctl As T) As Short
            For Each kv As KeyValuePair(Of Short, T) In m_Controls
                If kv.Value Is Ctl Then Return kv.Key
            Next
            Return -1
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ButtonArray
        Inherits BaseControlArray(Of Button)
        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    Public Class CheckBoxArray
        Inherits BaseControlArray(Of CheckBox)
        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    Public Class LabelArray
        Inherits BaseControlArray(Of Label)
        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    Public Class RadioButtonArray
        Inherits BaseControlArray(Of RadioButton)
        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

    Public Class TextBoxArray
        Inherits BaseControlArray(Of TextBox)
        Public Sub New(ByVal Container As IContainer)
            MyBase.New(Container)
        End Sub
    End Class

End Namespace
