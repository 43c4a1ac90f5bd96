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

End Module
