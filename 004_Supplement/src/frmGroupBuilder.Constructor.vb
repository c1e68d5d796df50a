' Builds and tears down the group-builder form, declaring the hashtable, array lists, collections
' and helper object that the rest of this partial class shares as form-level state.
Imports System.IO.TextReader
Imports System.Math
Imports Microsoft.VisualBasic
Imports ProgressWindow.ProgressDialog

Partial Public Class frmGroupBuilder
    Inherits System.Windows.Forms.Form

    Dim myHT As Hashtable = New Hashtable()
    Dim group1 As New System.Collections.ArrayList()
    Dim group2 As New System.Collections.ArrayList()
    Dim cTab As New Collection
    Dim cTabBetweenPopDiv As New Collection
    Dim oCommonFunction As New Common.clsCommonFunction

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' The container may be Nothing, so it is checked before being disposed.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Base disposal runs whether or not disposing is true.
        MyBase.Dispose(disposing)
    End Sub

End Class
