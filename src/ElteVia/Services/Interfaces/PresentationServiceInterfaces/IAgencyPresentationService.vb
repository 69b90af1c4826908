Imports ElteVia.PresentationModels.AgencyModels

Namespace Services.Interfaces.PresentationServiceInterfaces


End Namespace
