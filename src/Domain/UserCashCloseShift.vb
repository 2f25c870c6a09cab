Namespace Cylaza.Sysatro.CAS.Domain
    ''' <summary>A cashier's cash close shift, as the page opens it.</summary>
    Public Class UserCashCloseShift
        Public Property CashClose_mh_code As String
        Public Property CashClose_us_code As String
        Public Property CashClose_ucc_status As String
        Public Property CashClose_ucd_stdate As Date
    End Class
End Namespace
