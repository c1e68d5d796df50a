Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb


Partial Public Class frmNormalizationMatrix
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Created once per form instance and shared by every handler on this form.
    ''' </summary>
    Dim oCommonFunction As New Common.clsCommonFunction

#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' InitializeComponent must run before any control is used. Until then every WithEvents field
    ''' is Nothing, so their Handles clauses are not attached.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Managed components are released only when Disposing is True, meaning Dispose was called
        ' directly. On the finalizer path other managed objects may already be finalized, so only
        ' the base class runs.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths so the form's window handle and child controls are
        ' always released, even when components is Nothing.
        MyBase.Dispose(Disposing)
    End Sub
#End Region
End Class
