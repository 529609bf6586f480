' Handlers for the skirt form's material selection. Checking a plate-material radio button
' (aluminium for the skirt; steel or aluminium for the bottom) reassigns MaterialList from
' FindMatName, then blanks and refills the first ten controls of the matching panel with FillCob.
' The skirt handler also resets the base, Jin and Gai material combos and their value text boxes.
' When a matching checkbox is ticked, editing the first combo of a panel copies its text into that
' panel's controls at indices 1 to 9.
Partial Public Class FrmSkirt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CheckedChanged fires on uncheck too; the If means only becoming checked resets anything.
    ''' </summary>
    Private Sub RaBAlSkirt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaBAlSkirt.CheckedChanged
        If RaBAlSkirt.Checked = True Then
            MaterialList = FindMatName("铝板", "材料类别")
            Dim k As Integer
            ' k from 1 to 10 maps to Controls indices 0 to 9, so each panel needs at least ten
            ' children or indexing throws.
            For k = 1 To 10
                PanelMatSkirt.Controls(k - 1).Text = ""
            Next
            CobMatBase.Text = ""
            CobMatJin.Text = ""
            CobMatGai.Text = ""
            For k = 1 To 10    '恢复没经过热处理铝材下拉表
                FillCob(PanelMatSkirt.Controls(k - 1))
            Next
            FillCob(CobMatBase)
            TxtEBase.Text = ""
            TxtSigBaseA.Text = ""
            TxtRouBase.Text = ""
            FillCob(CobMatJin)
            TxtEJin.Text = ""
            TxtSigJinA.Text = ""
            FillCob(CobMatGai)
            TxtSigGaiA.Text = ""
        End If
    End Sub

    Private Sub CobskirtMat1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobSkirtMat1.TextChanged
        If ChBMatSameS.Checked = True Then
            Dim k As Integer
            ' Copies only while the box is ticked; unticking it leaves earlier copies in place.
            For k = 2 To 10
                PanelMatSkirt.Controls(k - 1).Text = CobSkirtMat1.Text
            Next
        End If
    End Sub

    Private Sub RaBFeBot_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaBFeBot.CheckedChanged
        If RaBFeBot.Checked = True Then
            ' Steel and aluminium bottom handlers differ only in the category value passed to
            ' FindMatName.
            MaterialList = FindMatName("钢板", "材料类别")
            Dim k As Integer
            For k = 1 To 10
                PanelMatBot.Controls(k - 1).Text = ""
            Next
            For k = 1 To 10
                FillCob(PanelMatBot.Controls(k - 1))
            Next
        End If
    End Sub

    Private Sub RaBAlBot_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RaBAlBot.CheckedChanged
        If RaBAlBot.Checked = True Then
            MaterialList = FindMatName("铝板", "材料类别")
            Dim k As Integer
            For k = 1 To 10
                PanelMatBot.Controls(k - 1).Text = ""
            Next
            For k = 1 To 10
                FillCob(PanelMatBot.Controls(k - 1))
            Next
        End If
    End Sub

    Private Sub CobBotMat1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobBotMat1.TextChanged
        If ChBMatSameB.Checked = True Then
            Dim k As Integer
            For k = 2 To 10
                PanelMatBot.Controls(k - 1).Text = CobBotMat1.Text
            Next
        End If
    End Sub
End Class
