Public Class AlgorithmTests
    <Fact>
    Public Sub SwingOfThreeAcrossTheCentreLineIsAStep()
        ' At rest the buffer holds 0; a reading of -4 puts the centre line at -2, between the two.
        Assert.Equal(1, New Algorithm().DetectStep(-4, 0, 0))
        Assert.Equal(0, New Algorithm().DetectStep(-2, 0, 0))
    End Sub

    <Fact>
    Public Sub EverySwingCountsOnceTheBufferHasWrapped()
        ' Eight readings fill the buffer; the swings after them must go on counting.
        Dim algorithm As New Algorithm
        Assert.Equal(10, Enumerable.Range(0, 20).Sum(Function(i) algorithm.DetectStep(If(i Mod 2 = 0, 0, -4), 0, 0)))
    End Sub
End Class
