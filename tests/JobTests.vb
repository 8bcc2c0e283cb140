' One test an operation of CS_WCF_Service, each through its blocking form and its Begin/End form,
' against the stand-in service. A test that changes data uses keys that no other test reads.
Imports CS_Repack_Mat_Check_MC3100_WCF.CSWCFService
Imports Xunit

''' <summary>
''' Sharing the "service" collection with ErrorPathTests makes xUnit run these tests one after
''' another against one ServiceFixture, so every data change persists into later tests.
''' </summary>
<Collection("service")>
Public Class JobTests
    Private ReadOnly Service As CS_WCF_Service

    Public Sub New(ByVal fixture As ServiceFixture)
        ' xUnit builds a new instance for each test, so each test gets its own proxy, while the
        ' host and its in-memory data live for the whole collection.
        Service = fixture.NewService()
    End Sub

    <Fact>
    Public Sub GetUser_lists_the_users()
        ' GetUser passes no keys, so Find's empty range makes All true for every row; Column gives
        ' the values in the order the Users table holds them.
        Assert.Equal({"U001", "U002", "U003"}, Column(Service.GetUser(), "UserID"))
        ' The Begin/End pair, with no callback and no state, makes the same call asynchronously
        ' and waits for it in End.
        Assert.Equal({"Anan", "Busaba", "Chai"}, Column(Service.EndGetUser(Service.BeginGetUser(Nothing, Nothing)), "UserName"))
    End Sub

    <Fact>
    Public Sub MC_CL_GetMCbyIN_NO_gives_the_rows_of_the_IN()
        Assert.Equal({"M-100", "M-200"}, Column(Service.MC_CL_GetMCbyIN_NO("IN-001"), "MatNo"))
        Assert.Equal({"40", "15"}, Column(Service.EndMC_CL_GetMCbyIN_NO(Service.BeginMC_CL_GetMCbyIN_NO("IN-001", Nothing, Nothing)), "Qty"))
    End Sub

    <Fact>
    Public Sub MC_CL_Submit_records_who_checked()
        ' KeysOf turns each row of the submitted table into one key set, here IN_NO 'IN-002', and
        ' Change sets CheckedBy on every MC row that matches; one U001 back means one such row.
        Assert.True(Service.MC_CL_Submit(Submitted("IN_NO", "IN-002"), "U001"))
        Assert.Equal({"U001"}, Column(Service.MC_CL_GetMCbyIN_NO("IN-002"), "CheckedBy"))
        ' Submitting again as U002 overwrites CheckedBy, so the following assertion can only pass
        ' if the Begin/End call reached the service.
        Assert.True(Service.EndMC_CL_Submit(Service.BeginMC_CL_Submit(Submitted("IN_NO", "IN-002"), "U002", Nothing, Nothing)))
        Assert.Equal({"U002"}, Column(Service.MC_CL_GetMCbyIN_NO("IN-002"), "CheckedBy"))
    End Sub

    <Fact>
    Public Sub ASS_CH_GetDepartment_lists_the_departments()
        Assert.Equal({"D01", "D02"}, Column(Service.ASS_CH_GetDepartment(), "Dep"))
        Assert.Equal({"Production", "Warehouse"}, Column(Service.EndASS_CH_GetDepartment(Service.BeginASS_CH_GetDepartment(Nothing, Nothing)), "DepName"))
    End Sub

    <Fact>
    Public Sub ASS_CH_GetAssetByDepartment_gives_its_assets()
        Assert.Equal({"A-001", "A-002"}, Column(Service.ASS_CH_GetAssetByDepartment("D01"), "AssetCode"))
        Assert.Equal({"A-001", "A-002"}, Column(Service.EndASS_CH_GetAssetByDepartment(Service.BeginASS_CH_GetAssetByDepartment("D01", Nothing, Nothing)), "AssetCode"))
    End Sub

    <Fact>
    Public Sub ASS_CH_GetAssetByAssetCode_gives_the_asset()
        Assert.Equal({"Forklift"}, Column(Service.ASS_CH_GetAssetByAssetCode("A-003"), "AssetName"))
        Assert.Equal({"D02"}, Column(Service.EndASS_CH_GetAssetByAssetCode(Service.BeginASS_CH_GetAssetByAssetCode("A-003", Nothing, Nothing)), "Dep"))
    End Sub

    <Fact>
    Public Sub ASS_CH_Submit_records_who_checked()
        ' Seeding "sent" lets the assertion of "" prove the service cleared the message, since
        ' Change writes "" on success rather than leaving it as it came.
        Dim errorMsg = "sent"
        Assert.True(Service.ASS_CH_Submit(Submitted("AssetCode", "A-004"), "U001", errorMsg))
        Assert.Equal("", errorMsg)
        Assert.Equal({"U001"}, Column(Service.ASS_CH_GetAssetByAssetCode("A-004"), "CheckedBy"))
        errorMsg = "sent"
        ' Begin takes the message in; End fills errorMsg with the message the service returned.
        Assert.True(Service.EndASS_CH_Submit(Service.BeginASS_CH_Submit(Submitted("AssetCode", "A-004"), "U002", errorMsg, Nothing, Nothing), errorMsg))
        Assert.Equal("", errorMsg)
        Assert.Equal({"U002"}, Column(Service.ASS_CH_GetAssetByAssetCode("A-004"), "CheckedBy"))
    End Sub

    <Fact>
    Public Sub CH_ST_GetStockArea_lists_the_areas()
        Assert.Equal({"ST-A", "ST-B"}, Column(Service.CH_ST_GetStockArea(), "STArea"))
        Assert.Equal({"Rack A", "Rack B"}, Column(Service.EndCH_ST_GetStockArea(Service.BeginCH_ST_GetStockArea(Nothing, Nothing)), "AreaName"))
    End Sub

    <Fact>
    Public Sub CH_ST_Submit_records_the_count_under_its_round()
        Dim errorMsg = "sent"
        ' Round travels as text: Change stores "1" in CountRound, and the read-back goes through
        ' LO_CH_GetPack, the read that finds a pack by PackNo.
        Assert.True(Service.CH_ST_Submit(Submitted("PackNo", "P-005"), "1", "U001", errorMsg))
        Assert.Equal("", errorMsg)
        Assert.Equal({"1"}, Column(Service.LO_CH_GetPack("P-005"), "CountRound"))
        ' The round "2" and user U002 read back below show that the Begin/End write replaced both
        ' columns the first call set.
        Assert.True(Service.EndCH_ST_Submit(Service.BeginCH_ST_Submit(Submitted("PackNo", "P-005"), "2", "U002", "sent", Nothing, Nothing), errorMsg))
        Dim pack = Service.LO_CH_GetPack("P-005")
        Assert.Equal({"2"}, Column(pack, "CountRound"))
        Assert.Equal({"U002"}, Column(pack, "CountedBy"))
    End Sub

    <Fact>
    Public Sub CUT_MAT_CH_GetPlaningData_lists_the_plans()
        Assert.Equal({"PL-001", "PL-002"}, Column(Service.CUT_MAT_CH_GetPlaningData(), "PlanNo"))
        Assert.Equal({"M-100", "M-200"}, Column(Service.EndCUT_MAT_CH_GetPlaningData(Service.BeginCUT_MAT_CH_GetPlaningData(Nothing, Nothing)), "MatNo"))
    End Sub

    <Fact>
    Public Sub CUT_MAT_CH_GetMasterList_lists_the_materials()
        Assert.Equal({"Steel coil", "Aluminium sheet"}, Column(Service.CUT_MAT_CH_GetMasterList(), "MatName"))
        Assert.Equal({"M-100", "M-200"}, Column(Service.EndCUT_MAT_CH_GetMasterList(Service.BeginCUT_MAT_CH_GetMasterList(Nothing, Nothing)), "MatNo"))
    End Sub

    <Fact>
    Public Sub CUT_MAT_CH_GetSEMIData_lists_the_semi_material()
        Assert.Equal({"5", "3"}, Column(Service.CUT_MAT_CH_GetSEMIData(), "Qty"))
        ' Values come back through ToString, so sizes and quantities are compared as text.
        Assert.Equal({"1200", "900"}, Column(Service.EndCUT_MAT_CH_GetSEMIData(Service.BeginCUT_MAT_CH_GetSEMIData(Nothing, Nothing)), "Size"))
    End Sub

    <Fact>
    Public Sub CUT_MAT_CH_GetSEMIPack_gives_the_packs_of_material_and_size()
        ' Find needs every key pair to match, so the size picks between packs of the same
        ' material: 1200 gives P-001 and P-002, 600 gives P-005.
        Assert.Equal({"P-001", "P-002"}, Column(Service.CUT_MAT_CH_GetSEMIPack("M-100", "1200"), "PackNo"))
        Assert.Equal({"P-005"}, Column(Service.EndCUT_MAT_CH_GetSEMIPack(Service.BeginCUT_MAT_CH_GetSEMIPack("M-100", "600", Nothing, Nothing)), "PackNo"))
    End Sub

    <Fact>
    Public Sub CUT_MAT_CH_Submit_records_who_checked_the_plan()
        Dim errorMsg = "sent"
        Assert.True(Service.CUT_MAT_CH_Submit("PL-002", "M-200", "U001", errorMsg))
        Assert.Equal("", errorMsg)
        ' Change keys on PlanNo and MatNo together, so only the PL-002 row gets CheckedBy;
        ' PL-001's stays unset, and Column shows it as "" whether it holds empty text or DBNull.
        Assert.Equal({"", "U001"}, Column(Service.CUT_MAT_CH_GetPlaningData(), "CheckedBy"))
        Assert.True(Service.EndCUT_MAT_CH_Submit(Service.BeginCUT_MAT_CH_Submit("PL-002", "M-200", "U002", "sent", Nothing, Nothing), errorMsg))
        Assert.Equal("", errorMsg)
        Assert.Equal({"", "U002"}, Column(Service.CUT_MAT_CH_GetPlaningData(), "CheckedBy"))
    End Sub

    <Fact>
    Public Sub LO_CH_GetDoPack_gives_the_packs_of_the_DO()
        Assert.Equal({"P-003"}, Column(Service.LO_CH_GetDoPack("DO-002"), "PackNo"))
        Assert.Equal({"MS-02"}, Column(Service.EndLO_CH_GetDoPack(Service.BeginLO_CH_GetDoPack("DO-002", Nothing, Nothing)), "MasterSheet"))
    End Sub

    <Fact>
    Public Sub LO_CH_GetDoPackByMasterSheet_gives_the_packs_of_the_sheet()
        Assert.Equal({"P-001", "P-002"}, Column(Service.LO_CH_GetDoPackByMasterSheet("MS-01"), "PackNo"))
        Assert.Equal({"DO-001", "DO-001"}, Column(Service.EndLO_CH_GetDoPackByMasterSheet(Service.BeginLO_CH_GetDoPackByMasterSheet("MS-01", Nothing, Nothing)), "DoNo"))
    End Sub

    <Fact>
    Public Sub LO_CH_GetPack_gives_the_pack()
        Assert.Equal({"DO-003"}, Column(Service.LO_CH_GetPack("P-004"), "DoNo"))
        Assert.Equal({"ST-B"}, Column(Service.EndLO_CH_GetPack(Service.BeginLO_CH_GetPack("P-004", Nothing, Nothing)), "STArea"))
    End Sub

    <Fact>
    Public Sub LO_CH_Submit_records_who_loaded_the_DO()
        Dim errorMsg = "sent"
        ' KeySet makes a single key set, DoNo 'DO-005', and Change writes LoadedBy into every pack
        ' of that DO.
        Assert.True(Service.LO_CH_Submit("DO-005", "U001", errorMsg))
        Assert.Equal("", errorMsg)
        Assert.Equal({"U001"}, Column(Service.LO_CH_GetDoPack("DO-005"), "LoadedBy"))
        Assert.True(Service.EndLO_CH_Submit(Service.BeginLO_CH_Submit("DO-005", "U002", "sent", Nothing, Nothing), errorMsg))
        Assert.Equal("", errorMsg)
        Assert.Equal({"U002"}, Column(Service.LO_CH_GetDoPack("DO-005"), "LoadedBy"))
    End Sub

    <Fact>
    Public Sub SCALE_CH_GetDoPack_gives_the_weights_of_the_DO()
        Dim packs = Service.SCALE_CH_GetDoPack("DO-003")
        Assert.Equal("ScalePack", packs.TableName)
        Assert.Equal({"118.5"}, Column(packs, "Weight"))
        Assert.Equal({"P-004"}, Column(Service.EndSCALE_CH_GetDoPack(Service.BeginSCALE_CH_GetDoPack("DO-003", Nothing, Nothing)), "PackNo"))
    End Sub

    <Fact>
    Public Sub SCALE_CH_Submit_records_who_scaled_the_DO()
        Dim errorMsg = "sent"
        Assert.True(Service.SCALE_CH_Submit("DO-006", "U001", errorMsg))
        Assert.Equal("", errorMsg)
        ' ScaledBy can be read back through SCALE_CH_GetDoPack because it is one of the five
        ' columns that read keeps.
        Assert.Equal({"U001"}, Column(Service.SCALE_CH_GetDoPack("DO-006"), "ScaledBy"))
        Assert.True(Service.EndSCALE_CH_Submit(Service.BeginSCALE_CH_Submit("DO-006", "U002", "sent", Nothing, Nothing), errorMsg))
        Assert.Equal("", errorMsg)
        Assert.Equal({"U002"}, Column(Service.SCALE_CH_GetDoPack("DO-006"), "ScaledBy"))
    End Sub

    <Fact>
    Public Sub UP_ST_Submit_moves_the_packs_to_the_area()
        Dim errorMsg = "sent"
        ' UP_ST_Submit first runs Change on StockArea with no changes, which only checks that ST-B
        ' exists; AndAlso skips moving the packs when it does not.
        Assert.True(Service.UP_ST_Submit(Submitted("PackNo", "P-008"), "ST-B", "U001", errorMsg))
        Assert.Equal("", errorMsg)
        Assert.Equal({"ST-B"}, Column(Service.LO_CH_GetPack("P-008"), "STArea"))
        ' Moving the pack back to ST-A as U002 overwrites both STArea and MovedBy, so the reads
        ' below can only pass if the second call wrote.
        Assert.True(Service.EndUP_ST_Submit(Service.BeginUP_ST_Submit(Submitted("PackNo", "P-008"), "ST-A", "U002", "sent", Nothing, Nothing), errorMsg))
        Assert.Equal("", errorMsg)
        Dim pack = Service.LO_CH_GetPack("P-008")
        Assert.Equal({"ST-A"}, Column(pack, "STArea"))
        Assert.Equal({"U002"}, Column(pack, "MovedBy"))
    End Sub

    <Fact>
    Public Sub REPACK_MAT_CH_GetRePackData_lists_the_orders()
        Assert.Equal({"RP-001", "RP-002"}, Column(Service.REPACK_MAT_CH_GetRePackData(), "OrderNo"))
        Assert.Equal({"P-001", "P-003"}, Column(Service.EndREPACK_MAT_CH_GetRePackData(Service.BeginREPACK_MAT_CH_GetRePackData(Nothing, Nothing)), "PackNo"))
    End Sub

    <Fact>
    Public Sub REPACK_MAT_CH_Submit_records_who_repacked()
        Dim errorMsg = "sent"
        Assert.True(Service.REPACK_MAT_CH_Submit("RP-002", "P-003", "U001", errorMsg))
        Assert.Equal("", errorMsg)
        ' Both OrderNo and PackNo must match, so RP-001 keeps an empty RepackedBy while RP-002
        ' takes the user.
        Assert.Equal({"", "U001"}, Column(Service.REPACK_MAT_CH_GetRePackData(), "RepackedBy"))
        Assert.True(Service.EndREPACK_MAT_CH_Submit(Service.BeginREPACK_MAT_CH_Submit("RP-002", "P-003", "U002", "sent", Nothing, Nothing), errorMsg))
        Assert.Equal("", errorMsg)
        Assert.Equal({"", "U002"}, Column(Service.REPACK_MAT_CH_GetRePackData(), "RepackedBy"))
    End Sub
End Class
