Public Class Form1

#Region "Declare some variables"
    Dim wRtn As UShort
    Public wTotalBoards As UShort
    Dim sGetCardInfo As UniDAQ.IXUD_CARD_INFO
    Dim sGetDevInfo As UniDAQ.IXUD_DEVICE_INFO

    Friend sCardInfo() As UniDAQ.IXUD_CARD_INFO
    Friend sDevInfo() As UniDAQ.IXUD_DEVICE_INFO
    Dim wBoardNo As UShort
    Public sModelName As String = Space(20)
    Private mpbo() As PictureBox ' Points to digital output pictures
    Private mpbof(31) As Boolean ' Picture enable states
    Private mpbi() As PictureBox ' Points to digital input pictures
    Private mrbSetDio() As RadioButton
    Dim wSetDioMode As UShort
    Dim wDirectorDioMode As UInteger

    Dim wBoardNo_DA4U_A As Integer
    Dim wBoardNo_DA4U_B As Integer
#End Region

#Region "Form Load"
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Initial driver
        wRtn = UniDAQ.Ixud_DriverInit(wTotalBoards)

        ' End stops the process at once, so the form is never shown.
        If wRtn <> 0 Then
            MsgBox("Driver Initial Error!!Error Code:" & Str(wRtn))
            End
        End If

    End Sub

    'Close Driver
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        wRtn = UniDAQ.Ixud_DriverClose()
        Me.Close()
    End Sub
#End Region

#Region "DO&DI"
    ''' <summary>
    ''' Card A writes 0xA to the entered port and then reads the same port, so with TTL DO wired to
    ''' DI the box shows "A" whatever board number the driver picked.
    ''' </summary>
    Private Sub btnActive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActive.Click
        Dim DIValue As Long          'Return the value of Port 0.
        Dim wCardID, wPortNo As UShort
        ' The card ID and the port must be whole numbers from 0 to 65535.
        If Not UShort.TryParse(Me.tbxCardIDA.Text, wCardID) OrElse Not UShort.TryParse(Me.tbxAPort.Text, wPortNo) Then
            MsgBox("Card ID or Port Error!!")
            Exit Sub
        End If
        'Before using API, we need to call this function Ixud_GetBoardNoByCardID to get the board ID
        'of the PISO-DA4/8/16U.
        wRtn = UniDAQ.Ixud_GetBoardNoByCardID(wBoardNo_DA4U_A, &H800500UI, wCardID)

        If wRtn <> 0 Then
            MsgBox("GetBoardNoByCardID Error!!Error Code:" & wRtn)
            Exit Sub
        End If

        'Write DO for Port 0
        wRtn = UniDAQ.Ixud_WriteDO(wBoardNo_DA4U_A, wPortNo, &HAUI)
        If wRtn <> 0 Then
            MsgBox("WriteDO Error!!Error Code:" & wRtn)
            Exit Sub
        End If
        'Read DI for Port 0
        wRtn = UniDAQ.Ixud_ReadDI(wBoardNo_DA4U_A, wPortNo, DIValue)
        If wRtn <> 0 Then
            MsgBox("ReadDI Error!!Error Code:" & wRtn)
            Exit Sub
        End If
        ' Hex has no prefix or padding, e.g. 10 shows "A".
        tbxAVal.Text = Hex(DIValue)
        ' This is the number the driver looked up, which can differ from the typed card ID.
        BoardNo1.Text = wBoardNo_DA4U_A
    End Sub
    ''' <summary>
    ''' Same steps for card B with 0xB, expected reading "B".
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim DIValue As Long          'Return the value of Port 0.
        Dim wCardID, wPortNo As UShort
        If Not UShort.TryParse(Me.tbxCardIDB.Text, wCardID) OrElse Not UShort.TryParse(Me.tbxBPort.Text, wPortNo) Then
            MsgBox("Card ID or Port Error!!")
            Exit Sub
        End If
        'Before using API, we need to call this function Ixud_GetBoardNoByCardID to get the board ID
        'of the PISO-DA4/8/16U.
        wRtn = UniDAQ.Ixud_GetBoardNoByCardID(wBoardNo_DA4U_B, &H800500UI, wCardID)

        If wRtn <> 0 Then
            MsgBox("GetBoardNoByCardID Error!!Error Code:" & wRtn)
            Exit Sub
        End If

        'Write DO for Port 0
        wRtn = UniDAQ.Ixud_WriteDO(wBoardNo_DA4U_B, wPortNo, &HBUI)
        If wRtn <> 0 Then
            MsgBox("WriteDO Error!!Error Code:" & wRtn)
            Exit Sub
        End If
        'Read DI for Port 0
        wRtn = UniDAQ.Ixud_ReadDI(wBoardNo_DA4U_B, wPortNo, DIValue)
        If wRtn <> 0 Then
            MsgBox("ReadDI Error!!Error Code:" & wRtn)
            Exit Sub
        End If
        tbxBVal.Text = Hex(DIValue)
        BoardNo2.Text = wBoardNo_DA4U_B
    End Sub

#End Region
End Class
