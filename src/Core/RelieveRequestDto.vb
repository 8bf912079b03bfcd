Namespace Cylaza.Mediware.CAS.Core
    ' One relieve request for a discharge bill.
    Public Class RelieveRequestDto
        ''' <summary>
        ''' Dmc_Slno is the bill's serial number in Disbillmast, the value that AddBill returns.
        ''' </summary>
        Public Property Dmc_Slno As Integer
        Public Property Pt_No As String
        Public Property Ip_No As String
        Public Property Remarks As String
        Public Property UserCode As String
        ''' <summary>
        ''' SendRelieveRequest stores MultiHospitalCode in the Mh_Code column.
        ''' </summary>
        Public Property MultiHospitalCode As String
    End Class
End Namespace
