' Stand-in for the runtime's table type runTl (a Windows Forms DataGridView) and its Props.
' The table as text: one line a row, cells parted by a tab; inside a cell "\" is written "\\", a tab
' "\t", a line feed "\n" and a carriage return "\r", so any cell text keeps across a save and an open.
Imports System.IO
Imports System.Text

Public Class runTl
    Inherits DataGridView
    Public ReadOnly Props As New Svoistva(Me)

    Public ReadOnly Property MyObj As Object
        Get
            Return Me
        End Get
    End Property

    Public Class Svoistva
        Private ReadOnly c As runTl
        Public Sub New(ByVal c As runTl)
            Me.c = c
        End Sub

        Public Property Rows As String
            Get
                Dim stroki As New List(Of String)
                For Each r As DataGridViewRow In c.Rows
                    If r.IsNewRow Then Continue For
                    Dim yacheiki As New List(Of String)
                    For Each y As DataGridViewCell In r.Cells
                        yacheiki.Add(Zakodirovat(CStr(If(y.Value, ""))))
                    Next
                    stroki.Add(String.Join(vbTab, yacheiki))
                Next
                Return String.Join(vbLf, stroki)
            End Get
            Set(ByVal value As String)
                c.Rows.Clear()
                Dim stroki As String() = CStr(If(value, "")).Replace(vbCr, "").Split(CChar(vbLf))
                ' Empty text leaves the table with no rows and its column count unchanged.
                If stroki.Length = 1 AndAlso stroki(0) = "" Then Return
                c.ColumnCount = stroki.Max(Function(s) s.Split(CChar(vbTab)).Length)
                For Each stroka As String In stroki
                    c.Rows.Add(stroka.Split(CChar(vbTab)).Select(Function(y) CObj(Raskodirovat(y))).ToArray())
                Next
                ' After a load, Selectedrows and Selectedcolumns both read 0 until the current
                ' cell moves.
                c.CurrentCell = c.Rows(0).Cells(0)
            End Set
        End Property

        Public Property Itemvalue(ByVal row As Integer, ByVal column As Integer) As String
            Get
                Return CStr(If(c.Rows(row).Cells(column).Value, ""))
            End Get
            Set(ByVal value As String)
                c.Rows(row).Cells(column).Value = value
            End Set
        End Property

        Public ReadOnly Property Selectedrows As Integer
            Get
                Return c.CurrentCell.RowIndex
            End Get
        End Property

        Public ReadOnly Property Selectedcolumns As Integer
            Get
                Return c.CurrentCell.ColumnIndex
            End Get
        End Property

        Public ReadOnly Property Selecteditemsvalue As String
            Get
                Return CStr(If(c.CurrentCell.Value, ""))
            End Get
        End Property

        Public Sub Opentable(ByVal put As String)
            Rows = File.ReadAllText(PolnyiPut(put), Encoding.UTF8)
        End Sub

        Public Sub Savetable(ByVal put As String)
            File.WriteAllText(PolnyiPut(put), Rows, New UTF8Encoding(False))
        End Sub

        Public Property X As Integer
            Get
                Return c.Left
            End Get
            Set(ByVal value As Integer)
                c.Left = value
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return c.Width
            End Get
            Set(ByVal value As Integer)
                c.Width = value
            End Set
        End Property

        Private Shared Function Zakodirovat(ByVal s As String) As String
            Return s.Replace("\", "\\").Replace(vbTab, "\t").Replace(vbLf, "\n").Replace(vbCr, "\r")
        End Function

        Private Shared Function Raskodirovat(ByVal s As String) As String
            Dim b As New StringBuilder
            Dim i As Integer = 0
            While i < s.Length
                ' A lone "\" at the end is kept as it is, and "\" before any character other than
                ' t, n or r keeps just that character, so "\\" gives one "\".
                If s(i) = "\"c AndAlso i + 1 < s.Length Then
                    i += 1
                    Select Case s(i)
                        Case "t"c : b.Append(vbTab)
                        Case "n"c : b.Append(vbLf)
                        Case "r"c : b.Append(vbCr)
                        Case Else : b.Append(s(i))
                    End Select
                Else
                    b.Append(s(i))
                End If
                i += 1
            End While
            Return b.ToString()
        End Function
    End Class
End Class
