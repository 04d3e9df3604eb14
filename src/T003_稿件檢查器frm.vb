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
                ' Artistic text is converted while CheckBox1 is checked, paragraph text while
                ' CheckBox2 is; every other shape type is left unchanged.
                If myMS.Type = CorelDRAW.cdrShapeType.cdrTextShape AndAlso If(myMS.Text.Type = CorelDRAW.cdrTextType.cdrArtisticText, CheckBox1.Checked, CheckBox2.Checked) Then myMS.ConvertToCurves()
            Next
        Next
    End Sub
#End Region

End Class
