' Contract for qualifications: listing details, loading one for editing, saving, reordering and
' deleting. Save, ChangeOrder and Delete return no result to the caller.
Imports ElteVia.Models.PresentationModels.QualificationModels
Imports ElteVia.Models.PresentationModels.GeneralModels
Namespace Services.Interfaces.PresentationServiceInterfaces
Public Interface IQualificationPresentationService

    Function GetQualificationDetailModels() As IEnumerable(Of QualificationDetailModel)

    Sub Save(Model As QualificationEditModel)

    Sub ChangeOrder(Model As OrderModel)

    Function GetQualificationEditModel(QualificationId As Integer) As QualificationEditModel

    Sub Delete(ID As Integer)

End Interface
End Namespace
