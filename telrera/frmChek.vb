''' <summary>
''' Form with no code of its own beyond what it inherits from Form.
''' </summary>
Public Class frmChek
	Inherits System.Windows.Forms.Form
End Class
