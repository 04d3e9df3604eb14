Imports Drawmarker.My

Public Class 稿件檢查器與拼模測試
    ''' <summary>Draws the default double-lid box through B001, as a user would before these tools.</summary>
    Private Sub 先畫盒子()
        介面.用表(Function() MyProject.Forms.B001雙蓋盒frm, Sub(表) 表.Button1.PerformClick())
    End Sub

    <Fact>
    Public Sub 稿件檢查器把文字轉成曲線()
        先畫盒子()
        Dim 標題 = 台紙.Shapes.List.Single(Function(s) s.Type = CorelDRAW.cdrShapeType.cdrTextShape)
        Dim 文件 = Drawmarker.mod_Module1.Draw.ActiveDocument
        介面.用表(Function() MyProject.Forms.T003_稿件檢查器frm, Sub(表) 表.Button1.PerformClick())
        Assert.Same(文件, Drawmarker.mod_Module1.Draw.ActiveDocument)
        Assert.Equal(CorelDRAW.cdrShapeType.cdrCurveShape, 標題.Type)
        Assert.Equal(4, 盒群組().Count)
    End Sub

    <Fact>
    Public Sub 拼模把最前面的圖形複製到右邊()
        先畫盒子()
        Dim 前 = 台紙.Shapes(1), 數 = 台紙.Shapes.Count
        介面.用表(Function() MyProject.Forms.frm拼模, Sub(表) 表.Button1.PerformClick())
        Assert.Equal(數 + 1, 台紙.Shapes.Count)
        Dim 新 = 台紙.Shapes(1)
        Assert.NotSame(前, 新)
        Assert.Equal(前.Bounds().Select(Function(v, i) If(i Mod 2 = 0, v + 65.5341, v)), 新.Bounds())
    End Sub
End Class
