' Keeps a four-entry recent-path list in Quattro_menu(1..4), newest first. Push_menu skips blanks,
' "autosave.tp6" and any path already listed, then updates four frmTarifa menu captions, shifts
' the list down and saves every entry with SaveSetting.
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.Compatibility
Imports System.Math


Partial Module modCOMPENSI

    Sub Push_menu(ByVal atl As String)
        ' Only an exact, case-sensitive match of the whole string is excluded here.
        If atl = "autosave.tp6" Then
        Else
            If Trim(atl) = "" Then : Exit Sub : End If
            ' Only the last 40 characters are compared, ignoring case, so paths differing only
            ' earlier count as duplicates.
            If LCase(Microsoft.VisualBasic.Right(atl, 40)) = LCase(Microsoft.VisualBasic.Right(Quattro_menu(4), 40)) Then : Exit Sub : End If
            If LCase(Microsoft.VisualBasic.Right(atl, 40)) = LCase(Microsoft.VisualBasic.Right(Quattro_menu(3), 40)) Then : Exit Sub : End If
            If LCase(Microsoft.VisualBasic.Right(atl, 40)) = LCase(Microsoft.VisualBasic.Right(Quattro_menu(2), 40)) Then : Exit Sub : End If
            If LCase(Microsoft.VisualBasic.Right(atl, 40)) = LCase(Microsoft.VisualBasic.Right(Quattro_menu(1), 40)) Then : Exit Sub : End If
            ' Captions are built before the shift from the entries that will occupy each slot
            ' afterwards, e.g. Quattro_menu(3) becomes entry 4.
            With frmTarifa
                .ToolStripMenuItem11.Text = "&4 " & Microsoft.VisualBasic.Left(Quattro_menu(3), 3) & "..." & Microsoft.VisualBasic.Right(Quattro_menu(3), 40)
                .ToolStripMenuItem10.Text = "&3 " & Microsoft.VisualBasic.Left(Quattro_menu(2), 3) & "..." & Microsoft.VisualBasic.Right(Quattro_menu(2), 40)
                .ToolStripMenuItem9.Text = "&2 " & Microsoft.VisualBasic.Left(Quattro_menu(1), 3) & "..." & Microsoft.VisualBasic.Right(Quattro_menu(1), 40)
                .ToolStripMenuItem8.Text = "&1 " & Microsoft.VisualBasic.Left(atl, 3) & "..." & Microsoft.VisualBasic.Right(atl, 40)
                ' Copies run bottom-up so nothing is overwritten before it moves; the old fourth
                ' entry is dropped.
                Quattro_menu(4) = Quattro_menu(3)
                Quattro_menu(3) = Quattro_menu(2)
                Quattro_menu(2) = Quattro_menu(1)
                Quattro_menu(1) = atl
                SaveSetting("BELLANIX", "Layout", "Menu1", Quattro_menu(1))
                SaveSetting("BELLANIX", "Layout", "Menu2", Quattro_menu(2))
                SaveSetting("BELLANIX", "Layout", "Menu3", Quattro_menu(3))
                SaveSetting("BELLANIX", "Layout", "Menu4", Quattro_menu(4))
            End With
        End If
    End Sub


End Module
