Public Class ParametersTests

    <Fact>
    Public Sub BitFieldsPackIntoTheMainWordAndBack()
        Dim params As New Parameters(ContFile())
        Dim word As UInteger
        params.SetSubParam(200, 0, 5, True)
        params.UpdateMainParamBySubParam(200, 0)
        params.SetSubParam(200, 1, -2, True)
        params.UpdateMainParamBySubParam(200, 1)
        params.GetMainParam(200, word, False)
        Assert.Equal(&HE5UI, word)

        params.SetMainParam(200, &H85UI)
        params.UpdateSubParamByMainParam(200)
        Assert.Equal(5L, SubValue(params, 200, 0))
        Assert.Equal(-8L, SubValue(params, 200, 1))

        ' A 32-bit field covers the whole word.
        params.SetSubParam(201, 0, -2, True)
        params.UpdateMainParamBySubParam(201, 0)
        params.GetMainParam(201, word, False)
        Assert.Equal(&HFFFFFFFEUI, word)
        params.SetMainParam(201, &H80000000UI)
        params.UpdateSubParamByMainParam(201)
        Assert.Equal(-2147483648L, SubValue(params, 201, 0))
    End Sub
End Class
