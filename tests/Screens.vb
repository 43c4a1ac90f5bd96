''' <summary>
''' Drives the program as a user does: a fresh database opened by Module2's own routine, the main
''' window, its lists and menus, and the message boxes that the screens show.
''' </summary>
Module Screens

    ''' <summary>
    ''' Opens a fresh database made from MediCalc.sql and shows the main window on it.
    ''' </summary>
    Function OpenMain() As frmMain
        For Each frmOpen As Form In Application.OpenForms.Cast(Of Form).ToList()
            frmOpen.Dispose()
        Next
        Dim strPath As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".db")
        Module2.OpenDatabase(strPath)
        Dim frm As New frmMain
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    Sub PickGroup(ByVal frm As frmMain, ByVal strGroup As String)
        frm.cbGroup.SelectedIndex = frm.cbGroup.FindStringExact(strGroup)
        Application.DoEvents()
    End Sub

    Sub PickCalculator(ByVal frm As frmMain, ByVal strTitle As String)
        frm.lstMain.SelectedIndex = frm.lstMain.FindStringExact(strTitle)
        Application.DoEvents()
    End Sub

End Module
