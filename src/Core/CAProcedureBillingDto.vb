Namespace Cylaza.Mediware.CAS.Core
    ' One procedure bill (bill_master row).
    Public Class CAProcedureBillingDto
        Public Property RPC_SLNO As String
        Public Property RP_NO As String
        Public Property BL_CODE As String
        Public Property RPCCACR As String
        Public Property RpcType As String
        Public Property RPC_ENT As String
        Public Property PtNo As String
        Public Property SaCode As String
        Public Property PtcName As String
        Public Property DO_CODE As String
        Public Property RPD_DATE As Date
        Public Property CN_CODE As String
        Public Property MH_CODE As String
        Public Property RPC_FINYEAR As String
        Public Property RPC_PATIENT As String
        Public Property RPC_COLLPRINT As String
        Public Property VSC_SLNO As String
        Public Property INS_SLNO As String
        Public Property SC_CODE As String
        Public Property RPN_GROAMT As Decimal
        Public Property RPN_DISAMT As Decimal
        Public Property RPN_NETAMT As Decimal
        Public Property RPN_TOTDEDUCT As Decimal
        Public Property RPN_TOTCOPAYMENT As Decimal
        Public Property RPN_PTPAYABLE As Decimal
        Public Property RPN_CREDIT As Decimal
        Public Property RPN_REFUND As Decimal
        Public Property RPN_COLLECTED As Decimal
        Public Property RPN_ADJPAID As Decimal
        Public Property RPN_ADJRECV As Decimal
        Public Property RPN_BALANCE As Decimal
        Public Property RPN_OUTSTAND As Decimal
        Public Property RPN_CASH As Decimal
        Public Property RPN_CARD As Decimal
        Public Property RPN_CHEQUE As Decimal
        Public Property RPC_OSUSER As String
    End Class
End Namespace
