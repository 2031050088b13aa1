''' <summary>
''' Concrete class that adds nothing to DatabaseBusinessBase; all of its behaviour is inherited.
''' </summary>
Public Class DataBaseBusiness
	Inherits DatabaseBusinessBase

End Class
