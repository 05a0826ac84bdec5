''' <summary>
''' Module2's Declares, group by group, against the hapi.dll of stubs/: what each Set hands in, its
''' Get gives back.
''' </summary>
Public Class HapiTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test starts from hbInitAPI and a connect
    ''' that must return 1.
    ''' </summary>
    Public Sub New()
        hbInitAPI()
        Assert.Equal(1L, hbConnect("hapi-tests"))
    End Sub

    ''' <summary>
    ''' Fills the front of a buffer of LIntBuff slots and leaves the rest at 0, so IntsOf() gives an
    ''' empty buffer ready to be filled.
    ''' </summary>
    Private Shared Function IntsOf(ParamArray values() As Long) As IntBuff
        Dim buff As IntBuff
        ReDim buff.b(LIntBuff - 1)
        values.CopyTo(buff.b, 0)
        Return buff
    End Function

    <Fact>
    Public Sub ScriptTextIsSetAndQueried()
        ' The query gives back "water box" without the second space, so the spaces between a name
        ' and its value are not stored.
        Assert.Equal(1L, hbExecTxt("custom-title  water box"))
        Assert.Equal("water box", hbQueryTxt("custom-title"))
        Assert.Equal(0L, hbExecTxt(""))
        ' A name that was never set is queried as Nothing, not as an empty string.
        Assert.Null(hbQueryTxt("never-set"))
    End Sub

    <Fact>
    Public Sub IntAndRealById()
        ' 12345678901 needs more than 32 bits, so the whole Long must pass both ways.
        Assert.Equal(1L, hbSetInt(atom_count, 12345678901L))
        Assert.Equal(1L, hbSetReal(bend_energy, -2.75))
        Assert.Equal(12345678901L, hbGetInt(atom_count))
        Assert.Equal(-2.75, hbGetReal(bend_energy))
    End Sub

    <Fact>
    Public Sub VectorsArraysAndXYZThroughBuffers()
        Dim ints = IntsOf(5000000000L, -7, 9)
        Assert.Equal(1L, hbSetIntVec(atom_type, ints, 3))
        Assert.Equal(-7L, hbGetIntVecElm(atom_type, 1))
        Dim back = IntsOf()
        ' The count returned is the number of elements written: 3, even though room for LIntBuff
        ' was offered.
        Assert.Equal(3L, hbGetIntArr(atom_type, back, LIntBuff))
        Assert.Equal(New Long() {5000000000L, -7, 9}, back.b.Take(3))
        Assert.Equal(1L, hbSetIntArrElm(atom_type, 4, 2, 11))
        Assert.Equal(11L, hbGetIntArrElm(atom_type, 4, 2))
        Assert.Equal(1L, hbSetIntVecElm(atom_type, 1, 8))
        ' With a limit of 2, only two values are copied back, and the third slot keeps the 9 from
        ' the earlier read.
        Assert.Equal(2L, hbGetIntVec(atom_type, back, 2))
        Assert.Equal(New Long() {5000000000L, 8, 9}, back.b.Take(3))

        Dim reals As DblBuff
        ReDim reals.b(LDblBuff - 1)
        reals.b(0) = 0.5 : reals.b(1) = 1.5
        Assert.Equal(1L, hbSetRealArr(atom_charge, reals, 2))
        Assert.Equal(1.5, hbGetRealArrElm(atom_charge, 1, 0))
        Assert.Equal(1L, hbSetRealVecElm(atom_charge, 0, -4.25))
        Assert.Equal(1L, hbSetRealVec(atom_mass, reals, 1))
        Assert.Equal(0.5, hbGetRealVecElm(atom_mass, 0))
        ' atom_charge was written through both array and vector calls, and it reads back as one
        ' list of 2 with element 0 now -4.25.
        Assert.Equal(2L, hbGetRealVec(atom_charge, reals, LDblBuff))
        Assert.Equal(New Double() {-4.25, 1.5}, reals.b.Take(2))

        Dim x, y, z As Double
        Assert.Equal(1L, hbSetRealArrXYZ(coordinates, 3, 1, 1.0, 2.0, 3.0))
        Assert.Equal(1L, hbGetRealArrXYZ(coordinates, 3, 1, x, y, z))
        Assert.Equal({1.0, 2.0, 3.0}, {x, y, z})
        Assert.Equal(1L, hbSetRealVecXYZ(coordinates, 2, -1.0, 0.25, 8.0))
        Assert.Equal(1L, hbGetRealVecXYZ(coordinates, 2, x, y, z))
        Assert.Equal({-1.0, 0.25, 8.0}, {x, y, z})
    End Sub

    <Fact>
    Public Sub StringsAndBlocks()
        Dim buff = Space(40), n As Long
        Assert.Equal(1L, hbSetStr(molecule_name, "water"))
        ' The length returned lets Left(buff, n) cut off the padding left by Space(40).
        n = hbGetStr(molecule_name, buff, 40)
        Assert.Equal("water", Left(buff, n))
        Assert.Equal(1L, hbSetStrVecElm(atom_name, 2, "O1"))
        n = hbGetStrVecElm(atom_name, 2, buff, 40)
        Assert.Equal("O1", Left(buff, n))
        Assert.Equal(1L, hbSetStrArrElm(atom_name, 1, 3, "H2"))
        n = hbGetStrArrElm(atom_name, 1, 3, buff, 40)
        Assert.Equal("H2", Left(buff, n))
        ' Only 14 characters are passed: "first line" (10), the line feed (1) and "sec" (3). A
        ' later read with a limit of 5 shortens it again.
        Assert.Equal(1L, hbSetBlock(log_comment, "first line" & vbLf & "second", 14))
        n = hbGetBlock(log_comment, buff, 40)
        Assert.Equal("first line" & vbLf & "sec", Left(buff, n))
        n = hbGetBlock(log_comment, buff, 5)
        Assert.Equal("first", Left(buff, n))
    End Sub

    <Fact>
    Public Sub BinaryCommandAndQuery()
        Assert.Equal(1L, hbExecBin(molecule_count, IntsOf(3, 6000000000L, -1), 3))
        Dim result = IntsOf()
        Dim count As Long
        Assert.Equal(1L, hbQueryBin(molecule_count, 0, 0, result, count))
        Assert.Equal(3L, count)
        Assert.Equal(New Long() {3, 6000000000L, -1}, result.b.Take(3))
    End Sub

    <Fact>
    Public Sub NotificationsOfAWatchedVariable()
        Assert.Equal(1L, hbNotifySetup(0, 1))
        ' Starting a watch fails with 0 while temperature has never been set, and succeeds once a
        ' command has set it.
        Assert.Equal(0L, hbNotifyStart("temperature"))
        hbExecTxt("temperature 300")
        Assert.Equal(1L, hbNotifyStart("temperature"))
        Assert.Equal(0L, hbNotifyDataAvail("temperature"))
        hbExecTxt("temperature 310")
        ' A change after the start makes data available; reading it clears the flag, and after
        ' hbNotifyStop no further change sets it.
        Assert.NotEqual(0L, hbNotifyDataAvail("temperature"))
        Dim buff = Space(10)
        Dim n = hbGetNotifyData("temperature", buff, 10)
        Assert.Equal("310", Left(buff, n))
        Assert.Equal(0L, hbNotifyDataAvail("temperature"))
        Assert.Equal(1L, hbNotifyStop("temperature"))
        hbExecTxt("temperature 320")
        Assert.Equal(0L, hbNotifyDataAvail("temperature"))
    End Sub

    <Fact>
    Public Sub ErrorsAreKeptAndTheErrorActionRoundTrips()
        ' A second hbInitAPI leaves no connection and no kept error, so the next call fails and
        ' keeps a "not connected" message.
        hbInitAPI()
        Assert.Equal(0L, hbLastError(Space(80)))
        Assert.Equal(0L, hbGetInt(atom_count))
        Dim message = Space(80)
        Assert.NotEqual(0L, hbLastError(message))
        Assert.StartsWith("not connected", message)
        Assert.Equal(1L, hbSetErrorAction(2))
        Assert.Equal(2L, hbGetErrorAction())
        Assert.Equal(1L, hbSetTimeouts(1000, 2000, 3000))
        hbConnect("")
        Assert.Equal(1L, hbDisconnect())
        Assert.Equal(0L, hbExecTxt("a 1"))
        hbExit()
    End Sub
End Class
