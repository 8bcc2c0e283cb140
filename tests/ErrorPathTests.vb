' The error paths that the jobs rest on: refused submits, keys that match nothing, unnamed tables.
Imports System.Data
Imports CS_Repack_Mat_Check_MC3100_WCF.CSWCFService
Imports Xunit

<Collection("service")>
Public Class ErrorPathTests
    Private ReadOnly Service As CS_WCF_Service

    Public Sub New(ByVal fixture As ServiceFixture)
        Service = fixture.NewService()
    End Sub

    <Fact>
    Public Sub A_refused_submit_answers_False_with_the_services_ErrorMsg()
        Dim errorMsg = ""
        Assert.False(Service.LO_CH_Submit("DO-404", "U001", errorMsg))
        Assert.Contains("DO-404", errorMsg)
        Assert.False(Service.EndREPACK_MAT_CH_Submit(Service.BeginREPACK_MAT_CH_Submit("RP-404", "P-001", "U001", "", Nothing, Nothing), errorMsg))
        Assert.Contains("RP-404", errorMsg)
    End Sub

    <Fact>
    Public Sub A_refused_MC_CL_Submit_answers_False_alone()
        Assert.False(Service.MC_CL_Submit(Submitted("IN_NO", "IN-404"), "U001"))
    End Sub

    <Fact>
    Public Sub A_key_that_matches_nothing_gives_an_empty_table()
        Dim table = Service.MC_CL_GetMCbyIN_NO("IN-404")
        Assert.NotNull(table)
        Assert.Empty(table.Rows)
    End Sub

    <Fact>
    Public Sub An_unnamed_table_is_refused_before_it_is_sent()
        Dim unnamed As New DataTable()
        unnamed.Columns.Add("AssetCode")
        ' The table has no TableName, which DataTable serialization rejects with
        ' InvalidOperationException; tables from Submitted are named, so they pass.
        Assert.Throws(Of InvalidOperationException)(Function() Service.ASS_CH_Submit(unnamed, "U001", ""))
    End Sub
End Class
