' Holds the form's shared state, builds designer controls before the custom setup runs, and
' disposes designer components when closed.
Partial Public Class frmDataEntryGroup
    Inherits System.Windows.Forms.Form

    Private myHT As New Hashtable
    Dim bRunOneFile As Boolean = True
    Private bKbIndex As Boolean = True
    Private oCommonFunction As New Common.clsCommonFunction
    ''' <summary>
    ''' Upper bound 14 gives fifteen slots, indexed 0 through 14.
    ''' </summary>
    Dim arrDiversityParametersName(14) As String

    Private cTab, cTabBetweenPopDiv, cTabBetweenKW, cTabBetweenKB As New Microsoft.VisualBasic.Collection

    Public Sub New()
        InitializeComponent()
        ' Called after InitializeComponent, so the designer-created controls already exist.
        setComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
