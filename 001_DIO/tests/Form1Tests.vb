''' <summary>The jobs of Form1 on the UniDAQ stand-in, whose boards 0 and 1 have card IDs 2 and 1.</summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new class instance for each Fact, so every test gets its own form, shown here
    ''' and disposed after the test.
    ''' </summary>
    Private ReadOnly form As New Form1()

    Public Sub New()
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    ''' <summary>
    ''' Types the card ID into the named box and then clicks, returning the text of each message box
    ''' the click showed; an empty list means the click reported no error.
    ''' </summary>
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
    Public Sub UnknownCardIdShowsTheLookUpErrorAndWritesNothing()
        ' Both cards are checked with card ID 7, which matches neither board. The lookup fails,
        ' one error box is shown, and the value box keeps "0" because nothing was written.
        For Each card In {("tbxCardIDA", "btnActive", "tbxAVal"), ("tbxCardIDB", "Button1", "tbxBVal")}
            Dim shown = WriteAndRead(card.Item1, "7", card.Item2)
            Assert.StartsWith("GetBoardNoByCardID Error!!Error Code:", Assert.Single(shown))
            Assert.Equal("0", Find(Of TextBox)(form, card.Item3).Text)
        Next
    End Sub

    <Fact>
    Public Sub EmptyOrNonNumericCardIdOrPortShowsAnError()
        ' With the port box empty, card A fails even with the valid card ID 1. Card B keeps its
        ' port but fails on the non-numeric card ID "x".
        Find(Of TextBox)(form, "tbxAPort").Text = ""
        Assert.Equal("Card ID or Port Error!!", Assert.Single(WriteAndRead("tbxCardIDA", "1", "btnActive")))
        Assert.Equal("Card ID or Port Error!!", Assert.Single(WriteAndRead("tbxCardIDB", "x", "Button1")))
    End Sub

    <Fact>
    Public Sub ExitClosesTheFormAndTheDriver()
        Assert.Empty(Click(form, "btnExit"))
        Assert.True(form.IsDisposed)
        ' After EXIT has closed the driver, a DO write must fail, so a nonzero error code shows
        ' that the close happened.
        Assert.NotEqual(0US, UniDAQ.Ixud_WriteDO(0, 0, 1))
    End Sub
End Class
