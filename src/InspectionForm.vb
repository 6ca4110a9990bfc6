''' <summary>
''' Declares InspectionForm, whose body defines no members or event handlers.
''' </summary>
Public Class InspectionForm


End Class
