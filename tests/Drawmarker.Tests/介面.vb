Imports System.Threading
Imports System.Reflection

' The tests share one CorelDRAW connection and its active document, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test code on one thread of its own, as the program runs its forms on one thread, and
''' closes the message boxes the code shows, keeping their text.
''' </summary>
Public Module 介面
    Private ReadOnly 工作 As New System.Collections.Concurrent.BlockingCollection(Of Action)
    Private 執行緒 As Thread
    ''' <summary>The text of every message box closed since the last Run began.</summary>
    Public 訊息 As New List(Of String)

    ''' <summary>Runs Body on the form thread and waits for it; its exception is thrown here.</summary>
    Public Sub Run(ByVal Body As Action)
        SyncLock 工作
            If 執行緒 Is Nothing Then
                執行緒 = New Thread(AddressOf 迴圈) With {.IsBackground = True}
                執行緒.SetApartmentState(ApartmentState.STA)
                執行緒.Start()
            End If
            Dim 錯誤 As Exception = Nothing
            Using 完成 As New ManualResetEventSlim
                工作.Add(Sub()
                           訊息.Clear()
                           Try
                               Body()
                           Catch ex As Exception
                               錯誤 = ex
                           End Try
                           完成.Set()
                       End Sub)
                完成.Wait()
            End Using
            If 錯誤 IsNot Nothing Then Throw New Exception(錯誤.Message, 錯誤)
        End SyncLock
    End Sub

    Private Sub 迴圈()
        Dim 計時 As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler 計時.Tick, AddressOf 關閉訊息
        計時.Start()
        For Each a In 工作.GetConsumingEnumerable()
            a()
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>Closes the open message box, if any, and keeps its text.</summary>
    Private Sub 關閉訊息(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Dim 欄 = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                訊息.Add(CStr(欄.GetValue(f)))
                f.Close()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows the form Open gives on the form thread, its unit (if it has one) set to 公分, runs Body on it and
    ''' closes it whatever happens.
    ''' </summary>
    Public Sub 用表(Of T As Form)(ByVal Open As Func(Of T), ByVal Body As Action(Of T))
        Run(Sub()
                Dim 表 = Open()
                Try
                    表.Show()
                    For Each 單位 In 表.Controls.Find("ComboBox1", True)
                        單位.Text = "公分"
                    Next
                    Body(表)
                Finally
                    表.Close()
                End Try
            End Sub)
    End Sub
End Module

''' <summary>What the CorelDRAW stand-in holds after a drawing, read as a test needs it.</summary>
Public Module 圖面
    Public ReadOnly Property 台紙 As CorelDRAW.Layer
        Get
            Return Drawmarker.mod_Module1.Draw.ActivePage.Layers("尺寸台紙")
        End Get
    End Property

    ''' <summary>The box groups on the layer 尺寸台紙.</summary>
    Public Function 盒群組() As List(Of CorelDRAW.Shape)
        Return 台紙.Shapes.List.Where(Function(s) s.Type = CorelDRAW.cdrShapeType.cdrGroupShape).ToList()
    End Function

    ''' <summary>Each box group's left, bottom, width and height, in order.</summary>
    Public Function 盒位置() As IEnumerable(Of String)
        Return 盒群組().Select(Function(g) 位置(g.Bounds())).OrderBy(Function(s) s)
    End Function

    Private Function 位置(ByVal b As Double()) As String
        Return $"{b(0):0.##},{b(1):0.##},{b(2) - b(0):0.##},{b(3) - b(1):0.##}"
    End Function

    ''' <summary>The box groups that pass an edge of the page, each as 盒位置 gives it.</summary>
    Public Function 出頁盒() As List(Of String)
        Dim 頁 = 頁面()
        Return 盒群組().Select(Function(g) g.Bounds()).Where(Function(b) b(0) < -0.001 OrElse b(1) < -0.001 OrElse b(2) > 頁(0) + 0.001 OrElse b(3) > 頁(1) + 0.001).
            Select(AddressOf 位置).ToList()
    End Function

    ''' <summary>The page's width and height.</summary>
    Public Function 頁面() As Double()
        Dim 頁 = Drawmarker.mod_Module1.Draw.ActiveDocument.MasterPage
        Return {Math.Round(頁.SizeWidth, 3), Math.Round(頁.SizeHeight, 3)}
    End Function

    ''' <summary>The subpaths of the part of Group named Name.</summary>
    Public Function 路徑(ByVal Group As CorelDRAW.Shape, ByVal Name As String) As List(Of CorelDRAW.SubPath)
        Return Group.Children.First(Function(c) c.Name = Name).Curve.SubPaths
    End Function

    ''' <summary>True where a subpath runs straight from (x1, y1) to (x2, y2), either way.</summary>
    Public Function 有線(ByVal Paths As List(Of CorelDRAW.SubPath), x1 As Double, y1 As Double, x2 As Double, y2 As Double) As Boolean
        Return Paths.Any(Function(p) p.Nodes.Count = 2 AndAlso
            ((近(p.StartPoint, x1, y1) AndAlso 近(p.EndPoint, x2, y2)) OrElse (近(p.StartPoint, x2, y2) AndAlso 近(p.EndPoint, x1, y1))))
    End Function

    Public Function 近(ByVal n As CorelDRAW.Node, x As Double, y As Double) As Boolean
        Return Math.Abs(n.X - x) < 0.001 AndAlso Math.Abs(n.Y - y) < 0.001
    End Function
End Module
