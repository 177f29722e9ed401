' Stand-in for the VSFlexGrid 8 ActiveX control (AxImp wrapper AxVSFlex8U, interop VSFlex8U), a
' working grid built on the Windows Forms DataGridView. It offers what WelleDor's designers and
' forms call. As in VSFlexGrid, row 0 is the fixed header row and Rows counts it.

Namespace VSFlex8U
    ' The first commit imports this namespace; nothing in it is used.
    Friend Module Unused
    End Module
End Namespace

Namespace AxVSFlex8U

    Public Delegate Sub _IVSFlexGridEvents_MouseUpEventHandler(ByVal sender As Object, ByVal e As _IVSFlexGridEvents_MouseUpEvent)

    Public Class _IVSFlexGridEvents_MouseUpEvent
        Public button As Short
        Public shift As Short
        Public x As Single
        Public y As Single

        Public Sub New(ByVal button As Short, ByVal shift As Short, ByVal x As Single, ByVal y As Single)
            Me.button = button
            Me.shift = shift
            Me.x = x
            Me.y = y
        End Sub
    End Class

    Public Class AxVSFlexGrid
        Inherits DataGridView

        Public Event ClickEvent As EventHandler
        Public Event DblClick As EventHandler
        Public Event SelChange As EventHandler
        Public Event MouseUpEvent As _IVSFlexGridEvents_MouseUpEventHandler

        Private lastRow As Integer = -1

        Public Sub New()
            Me.ReadOnly = True
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            RowHeadersVisible = False
            SelectionMode = DataGridViewSelectionMode.FullRowSelect
            MultiSelect = False
            AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        End Sub

        ''' <summary>The ActiveX state from the .resx; Nothing is accepted and nothing is read from it.</summary>
        Public Property OcxState As AxHost.State

        ''' <summary>"a|&lt;b|^c": one column per part, its header text, and &lt; ^ &gt; for left, centre, right.</summary>
        Public Property FormatString As String
            Get
                Return String.Join("|", Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText))
            End Get
            Set(ByVal value As String)
                ' As in VSFlexGrid, the rows already there are kept; only the columns change.
                Dim parts = value.Split("|"c)
                While Columns.Count > parts.Length
                    Columns.RemoveAt(Columns.Count - 1)
                End While
                While Columns.Count < parts.Length
                    Columns.Add(New DataGridViewTextBoxColumn)
                End While
                For i = 0 To parts.Length - 1
                    Dim part = parts(i)
                    Dim align = DataGridViewContentAlignment.MiddleLeft
                    If part.StartsWith("^") Then align = DataGridViewContentAlignment.MiddleCenter
                    If part.StartsWith(">") Then align = DataGridViewContentAlignment.MiddleRight
                    If part.StartsWith("<") OrElse part.StartsWith("^") OrElse part.StartsWith(">") Then part = part.Substring(1)
                    Columns(i).HeaderText = part.Trim()
                    Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
                    Columns(i).DefaultCellStyle.Alignment = align
                Next
            End Set
        End Property

        ''' <summary>The row count with the header row: 1 keeps only the header.</summary>
        Public Shadows Property Rows As Integer
            Get
                Return MyBase.Rows.Count + 1
            End Get
            Set(ByVal value As Integer)
                If Columns.Count = 0 Then Columns.Add(New DataGridViewTextBoxColumn)
                While MyBase.Rows.Count > value - 1
                    MyBase.Rows.RemoveAt(MyBase.Rows.Count - 1)
                End While
                While MyBase.Rows.Count < value - 1
                    MyBase.Rows.Add()
                End While
            End Set
        End Property

        ''' <summary>The current row; data rows start at 1.</summary>
        Public Property Row As Integer
            Get
                Return If(CurrentCell Is Nothing, 0, CurrentCell.RowIndex + 1)
            End Get
            Set(ByVal value As Integer)
                If value >= 1 AndAlso value <= MyBase.Rows.Count Then
                    CurrentCell = MyBase.Rows(value - 1).Cells(Math.Max(0, If(CurrentCell Is Nothing, 0, CurrentCell.ColumnIndex)))
                End If
            End Set
        End Property

        ''' <summary>Appends one row from tab-separated cell texts.</summary>
        Public Sub AddItem(ByVal item As String)
            Dim cells = item.Split(ControlChars.Tab)
            While Columns.Count < cells.Length
                Columns.Add(New DataGridViewTextBoxColumn)
            End While
            MyBase.Rows.Add(cells.Cast(Of Object).ToArray())
        End Sub

        ''' <summary>A cell's text; row 0 is the header.</summary>
        Public Function TextMatrix(ByVal r As Integer, ByVal c As Integer) As String
            If r = 0 Then Return Columns(c).HeaderText
            Dim value = MyBase.Rows(r - 1).Cells(c).Value
            Return If(value Is Nothing, "", value.ToString())
        End Function

        Public Function get_TextMatrix(ByVal r As Integer, ByVal c As Integer) As String
            Return TextMatrix(r, c)
        End Function

        Protected Overrides Sub OnCellClick(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellClick(e)
            RaiseEvent ClickEvent(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnCellDoubleClick(ByVal e As DataGridViewCellEventArgs)
            MyBase.OnCellDoubleClick(e)
            RaiseEvent DblClick(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            ' The second mouse-up of a double-click that closed the form finds the grid gone.
            If IsDisposed Then Return
            RaiseEvent MouseUpEvent(Me, New _IVSFlexGridEvents_MouseUpEvent(CShort(If(e.Button = MouseButtons.Right, 2, 1)), 0, e.X, e.Y))
        End Sub

        Protected Overrides Sub OnCurrentCellChanged(ByVal e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            If Row <> lastRow Then
                lastRow = Row
                RaiseEvent SelChange(Me, EventArgs.Empty)
            End If
        End Sub
    End Class

End Namespace
