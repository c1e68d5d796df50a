Public Class frmHAOSS_
	
	Inherits System.Windows.Forms.Form
	#Region "Constructeur de la classe"
	
	''' <summary>
	''' Designer setup must run before any control or Text is used.
	''' </summary>
	Public Sub New()
		MyBase.New()
		
		'Cet appel est nécessaire au concepteur.
		
		InitializeComponent()
		
		'Ajoutez une initialisation quelconque après l'appel InitializeComponent()
		
	End Sub
	#End Region
    
End Class
