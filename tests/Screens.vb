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

    ''' <summary>
    ''' Picks the calculator in its group, presses Launch and returns the screen that opened.
    ''' </summary>
    Function Launch(Of T As Form)(ByVal strGroup As String, ByVal strTitle As String) As T
        Dim frm As frmMain = OpenMain()
        PickGroup(frm, strGroup)
        PickCalculator(frm, strTitle)
        frm.cmdLaunch.PerformClick()
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of T).Single()
    End Function

    ''' <summary>
    ''' Clicks the main window's menu item and returns the newest screen of the type it opens.
    ''' </summary>
    Function FromMenu(Of T As Form)(ByVal frm As frmMain, ByVal strItem As String) As T
        ClickMenu(frm, strItem)
        Return Application.OpenForms.OfType(Of T).Last()
    End Function

    ''' <summary>
    ''' Clicks the item of the form's main menu, or of one of its submenus, whose text starts so;
    ''' returns the texts of the message boxes that the click shows.
    ''' </summary>
    Function ClickMenu(ByVal frm As Form, ByVal strText As String) As List(Of String)
        Dim items = frm.Menu.MenuItems.Cast(Of MenuItem)()
        items = items.Concat(items.SelectMany(Function(item) item.MenuItems.Cast(Of MenuItem)()))
        Return Messages(Sub()
                            items.First(Function(item) item.Text.StartsWith(strText)).PerformClick()
                            Application.DoEvents()
                        End Sub)
    End Function

    ''' <summary>
    ''' Runs the action, closing each message box that it shows; returns their texts in order.
    ''' </summary>
    Function Messages(ByVal action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Dim tmrClose As New Timer With {.Interval = 50}
        AddHandler tmrClose.Tick,
            Sub()
                For Each frmBox As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                    texts.Add(CStr(frmBox.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frmBox)))
                    frmBox.Close()
                Next
            End Sub
        tmrClose.Start()
        Try
            action()
        Finally
            tmrClose.Dispose()
        End Try
        Return texts
    End Function

End Module
