''' <summary>The jobs of Form1 on the UniDAQ stand-in, whose boards 0 and 1 have card IDs 2 and 1.</summary>
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly form As New Form1()

    Public Sub New()
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    Private Function WriteAndRead(cardIdBox As String, cardId As String, button As String) As List(Of String)
        Find(Of TextBox)(form, cardIdBox).Text = cardId
        Return Click(form, button)
    End Function

    <Fact>
    Public Sub StartInitialisesTheDriverWithBothBoards()
        Assert.True(form.Visible)
        Assert.Equal(2US, form.wTotalBoards)
    End Sub

    <Fact>
    Public Sub CardAReadsABackFromTheBoardOfCardId1()
        Assert.Empty(WriteAndRead("tbxCardIDA", "1", "btnActive"))
        Assert.Equal("A", Find(Of TextBox)(form, "tbxAVal").Text)
        Assert.Equal("1", Find(Of TextBox)(form, "BoardNo1").Text)
    End Sub

    <Fact>
    Public Sub CardBReadsBBackFromTheBoardOfCardId2()
        Assert.Empty(WriteAndRead("tbxCardIDB", "2", "Button1"))
        Assert.Equal("B", Find(Of TextBox)(form, "tbxBVal").Text)
        Assert.Equal("0", Find(Of TextBox)(form, "BoardNo2").Text)
    End Sub

    <Fact>
    Public Sub UnknownCardIdShowsTheLookUpError()
        Dim shown = WriteAndRead("tbxCardIDA", "7", "btnActive")
        Assert.StartsWith("GetBoardNoByCardID Error!!Error Code:", Assert.Single(shown))
    End Sub

    <Fact>
    Public Sub ExitClosesTheFormAndTheDriver()
        Assert.Empty(Click(form, "btnExit"))
        Assert.True(form.IsDisposed)
        Assert.NotEqual(0US, UniDAQ.Ixud_WriteDO(0, 0, 1))
    End Sub
End Class
