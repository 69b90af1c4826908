' Flat data row for one qualification, with its texts and an OrderNumber a caller can sort by.
Namespace PresentationModels.ApplicationModels
Public Class ApplicationQualificationListView
	Public Property QualificationID As Integer
	Public Property Title As String
	Public Property Description As String
	Public Property Remark As String
	Public Property OrderNumber As Integer
End Class
End Namespace
