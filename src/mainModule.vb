''' <summary>
''' What every tool form shares: the connection to CorelDRAW, the layer 開窗蓋盒frm draws on and the
''' caption text.
''' </summary>
Module mainModule
    Public LR1 As CorelDRAW.Layer

    ''' <summary>
    ''' Connects Draw to CorelDRAW when it is not connected yet; an existing connection is kept, so
    ''' later forms work on the document drawn earlier. On failure it tells the user and returns
    ''' False.
    ''' </summary>
    Public Function OpenCorelDraw() As Boolean
        If Draw IsNot Nothing Then Return True
        Try
            Draw = CreateObject("CorelDRAW.Application")
            Draw.Visible = True
            Return True
        Catch ex As Exception
            MsgBox("無法開啟 CorelDRAW：" & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>The caption (box size and sheet size) as artistic text at (x, y) on the active layer.</summary>
    Public Sub UsersName(ByVal x As Single, ByVal y As Single, ByVal Text As String)
        Draw.ActiveLayer.CreateArtisticText(x, y, Text)
    End Sub
End Module
