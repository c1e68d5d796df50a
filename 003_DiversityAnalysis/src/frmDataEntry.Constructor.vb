Partial Public Class frmDataEntry
    Inherits System.Windows.Forms.Form

#Region "#Region Variables"
    ''' <summary>
    ''' Hashtable keys and values are typed Object, so reads need a cast. A missing key returns
    ''' Nothing rather than throwing.
    ''' </summary>
    Dim myHT As New Hashtable
    Dim bRunOneFile As Boolean = True
    ''' <summary>
    ''' VB array bounds are upper limits, so this holds six elements, indexes 0 to 5.
    ''' </summary>
    Dim arrTabDirection(5) As Integer
    ''' <summary>
    ''' Holds fifteen names, indexes 0 to 14. A loop running To 15 would throw
    ''' IndexOutOfRangeException.
    ''' </summary>
    Dim arrDiversityParametersName(14) As String

    ''' <summary>
    ''' A Visual Basic Collection is 1-based: the first item added is cTab(1), and cTab(0) throws.
    ''' </summary>
    Dim cTab As New Collection
    ''' <summary>
    ''' Uses the same 1-based indexing as cTab.
    ''' </summary>
    Dim cTabBetweenPopDiv As New Collection
    Dim oCommonFunction As New Common.clsCommonFunction
#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        setComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' True only when called through Dispose(). From the finalizer, other managed objects may
        ' already be finalized, so they are left alone.
        If disposing Then
            ' components can be Nothing, and calling Dispose on it then would throw a
            ' NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths, so the base Form always gets its own chance to clean up.
        MyBase.Dispose(disposing)
    End Sub
End Class
