Imports System.Data.OleDb
Imports MicoLibrary.sysUtils

''' <summary>The edit state of a list-and-edit form: what its oInitData sets and its base form reads.</summary>
Public Class clsEdtForm
    Public Mainds As DataSet
    Public MainAdpt As OleDbDataAdapter
    Public Mainsel As String = "*"
    Public Buildwhe As String = "(1=1)"
    Public BuildwheDet As String = "(1=1)"
    Public Buildord As String = ""
    Public Limitwhe As String = ""
    ''' <summary>The box of the record's number (MASTKEYSTR).</summary>
    Public StrbhControl As Control
    ''' <summary>The containers whose controls, by their Tag, show and clear the record's columns.</summary>
    Public EditContain1, EditContain2, EditContain3 As Control
    Public HJ1_Stat, HJ1_User, HJ1_Date, HJ1_GH As Control
    Public HJ2_Stat, HJ2_User, HJ2_Date, HJ2_GH As Control
    Public HJ3_Stat, HJ3_User, HJ3_Date, HJ3_GH As Control
    Public PrintRepName As String = ""
    Public repNam1, repNam2, repfileNam1, repfileNam2 As String
    Public prtdetTab1 As String = ""
    Public FormKind As Integer
    Public MultiChkBox As Boolean
    ''' <summary>The form's settings row (MASTTAB, MASTKEYSTR).</summary>
    Friend Settings As Hashtable

    ''' <summary>The next number of n digits: one above the highest n-digit ending of MASTKEYSTR in MASTTAB.</summary>
    Public Function GetNewNO(ByVal n As Integer) As String
        Dim key = Settings("MASTKEYSTR").ToString.Trim
        Dim highest As Long = 0
        Using rd = New OleDbCommand("select " & key & " from " & Settings("MASTTAB").ToString.Trim, pubConn).ExecuteReader()
            While rd.Read()
                Dim value = readValue(rd.GetValue(0)).Trim
                Dim number As Long
                If value.Length >= n AndAlso Long.TryParse(value.Substring(value.Length - n), number) Then highest = Math.Max(highest, number)
            End While
        End Using
        Return (highest + 1).ToString().PadLeft(n, "0"c)
    End Function
End Class
