Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' Carries one consent into InvestigationBLL.SaveConsent, which writes SurgeryType to the
    ''' column selection_type and LocalAnaesthesia to anaesconsentyesno.
    ''' </summary>
    Public Class ConsentDto
        Public Property Ptno As String
        Public Property Docode As String
        Public Property Visitno As String
        Public Property SurgeonCode As String
        Public Property OPIP As String
        Public Property Treatment As String
        Public Property DpCode As String
        Public Property SurgeryType As String
        Public Property LocalAnaesthesia As String
        ''' <summary>
        ''' SaveConsent reads this with Val, so an empty, non-numeric or "0" code saves a new
        ''' consent rather than updating one.
        ''' </summary>
        Public Property ConsentCode As String
        ''' <summary>
        ''' The only field that is not text; it is stored as the consent's surgery_date.
        ''' </summary>
        Public Property ConsentDate As Date
    End Class

End Namespace
