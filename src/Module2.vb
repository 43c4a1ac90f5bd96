''' <summary>
''' State that the forms share, and the program's start.
''' </summary>
Module Module2

    Public con As InTheHand.AdoceNet.Connection
    Public con1 As InTheHand.Data.Adoce.AdoceConnection
    Public rec1, rec2, rec3 As InTheHand.AdoceNet.Recordset

    ''' <summary>
    ''' The ID of the calculator that frmMain launched, for the screens that serve several.
    ''' </summary>
    Public GlVal As Integer
    ''' <summary>
    ''' The tbMain ID of the calculator being launched, as text.
    ''' </summary>
    Public value As String
    Public strUnitsCSV As String
    Public strformName As String
    Public z As Integer
    Public arrUnitID(16) As Long
    Public arrUnitName(16) As String
    Public lngColNo As Long
    Public bytCntrIndex As Byte
    Public I As Integer
    Public x As Integer
    ''' <summary>
    ''' True while ShowMsgBox's box is open. The box takes the activation from the screen that
    ''' shows it, and that screen's Deactivate handler must then leave it open.
    ''' </summary>
    Public blnMsgBox As Boolean

    Sub Main()
        OpenDatabase(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MediCalc.db"))
        Application.Run(New frmMain)
    End Sub

    ''' <summary>
    ''' Opens the database file, first making it from MediCalc.sql beside the program when the file
    ''' does not exist, and sets con and con1 on it: one connection serves both.
    ''' </summary>
    Public Sub OpenDatabase(ByVal strPath As String)
        Dim blnNew As Boolean = Not IO.File.Exists(strPath)
        con = New InTheHand.AdoceNet.Connection(strPath)
        If blnNew Then
            con.Execute(IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MediCalc.sql")))
        End If
        con1 = con
    End Sub

    ''' <summary>
    ''' MsgBox for the screens whose Deactivate handler closes them, with blnMsgBox set while it is
    ''' open.
    ''' </summary>
    Public Function ShowMsgBox(ByVal Prompt As String, Optional ByVal Buttons As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional ByVal Title As String = Nothing) As MsgBoxResult
        blnMsgBox = True
        ShowMsgBox = MsgBox(Prompt, Buttons, Title)
        blnMsgBox = False
    End Function

    ''' <summary>
    ''' Binds the combo box to the shown properties that own shown units, with none picked yet, so
    ''' that picking any property raises SelectedIndexChanged.
    ''' </summary>
    Public Sub BindShownProperties(ByVal cb As ComboBox)
        Dim da As New InTheHand.Data.Adoce.AdoceDataAdapter("select * from tbProperty where DF='0' and PropId in (select PropId from tbUnits where DF='0')", con1)
        Dim ds As New DataSet("tbl_Category")
        da.Fill(ds, "tbl_Category")
        cb.DisplayMember = "TypeName"
        cb.ValueMember = "PropId"
        cb.DataSource = ds.Tables("tbl_Category")
        cb.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Lists the names of a property's shown units in each list, and returns their UValues in the
    ''' same order.
    ''' </summary>
    Public Function ListShownUnits(ByVal propId As Object, ByVal ParamArray lists() As IList) As List(Of Double)
        Dim dblUValues As New List(Of Double)
        Dim rec As New InTheHand.AdoceNet.Recordset
        rec.Open("select * from tbUnits where PropId = ? and DF = '0'", con, InTheHand.AdoceNet.LockType.Optimistic, CommandType.Text, propId)
        While Not rec.EOF
            For Each lst As IList In lists
                lst.Add(rec.Fields(1).Value)
            Next
            dblUValues.Add(CDbl(rec.Fields(3).Value))
            rec.MoveNext()
        End While
        rec.Close()
        Return dblUValues
    End Function

End Module
