' Shows a caller how to use CS_WCF_Service: the users, then the loading check of one DO.
' Arguments: the service's address (default: the stand-in of stubs/ on this machine) and a DO number.
Imports System.Data
Imports CS_Repack_Mat_Check_MC3100_WCF.CSWCFService

Module Example
    Sub Main(ByVal args() As String)
        Dim service As New CS_WCF_Service()
        service.Url = If(args.Length > 0, args(0), "http://localhost:8733/CS%20WCF%20Service/CS%20WCF%20Service.svc")
        Dim doNo = If(args.Length > 1, args(1), "DO-001")

        Console.WriteLine("Users:")
        Print(service.GetUser())

        Console.WriteLine("Packs of " & doNo & ":")
        Print(service.LO_CH_GetDoPack(doNo))
        Dim errorMsg As String = ""
        Dim loaded = service.LO_CH_Submit(doNo, "U001", errorMsg)
        Console.WriteLine("LO_CH_Submit: " & loaded & " " & errorMsg)
        Console.WriteLine("Packs of " & doNo & " after the check:")
        Print(service.LO_CH_GetDoPack(doNo))
    End Sub

    Sub Print(ByVal table As DataTable)
        For Each row As DataRow In table.Rows
            Console.WriteLine("  " & String.Join(" | ", row.ItemArray))
        Next
    End Sub
End Module
