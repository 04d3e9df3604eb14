Partial Public Class T003_稿件檢查器frm

#Region "作業-------------------------------------------------------------------------------------------------"
    ''' <summary>
    ''' 開始建立
    ''' </summary>
    Public Overrides Sub Go開始繪製()
        Dim myMPG As CorelDRAW.Pages
        Dim myMP As CorelDRAW.Page
        Dim myMS As CorelDRAW.Shape
        Dim myMSs As CorelDRAW.Shapes
        '------------------------------

        myMPG = Draw.ActiveDocument.Pages
        For Each myMP In myMPG
            myMSs = myMP.Shapes
            For Each myMS In myMSs
                ' Artistic and paragraph text share this shape type, so both are converted; every
                ' other shape type is left unchanged.
                If myMS.Type = CorelDRAW.cdrShapeType.cdrTextShape Then myMS.ConvertToCurves()
            Next
        Next
    End Sub
#End Region

End Class
