Namespace Cylaza.Mediware.CAS.Core
    ' One procedure row of a bill (bill_detail row).
    Public Class CAProcedureBillDetlsDto
        Public Property RPC_CNT As String
        Public Property PD_CODE As String
        Public Property DO_CODE As String
        Public Property DA_CODE As String
        Public Property RPD_DATE As Date
        Public Property RPC_CACR As String
        Public Property RPC_CODE As String
        Public Property BL_CODE As String
        Public Property RPC_PATIENT As String
        Public Property RPC_SCHEME As String
        Public Property RPC_CANCEL As String
        Public Property MH_CODE As String
        Public Property RPN_QTY As Decimal
        Public Property RPN_RATE As Decimal
        Public Property RPN_GROAMT As Decimal
        Public Property RPN_ACTUAL As Decimal
        Public Property RPN_DISPER As Decimal
        Public Property RPN_DISAMT As Decimal
        Public Property RPN_NETAMT As Decimal
        Public Property RPN_COPAYMENTPER As Decimal
        Public Property RPN_COPAYMENT As Decimal
        Public Property RPN_REFUND As Decimal
    End Class
End Namespace
