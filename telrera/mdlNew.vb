''' <summary>
''' Holds program-wide shared values that any code can read or set.
''' </summary>
Friend Module mdlNew
	''' <summary>
	''' Comma-grouped names take the type that follows them, so oAU, oKF and oPP are all String.
	''' </summary>
	Public oNM As String, OrendaId As Integer, oAU, oKF, oPP As String, Size_H, Size_W As Integer
	Public sSavePath, sLastOrgan, sLastWorker As String
	Public CurrOrenda As Boolean = False

   End Module
