' Stand-in for ADODB, which is COM and can't be had here: a Recordset with only the members that
' src/ calls. Rows are kept in a System.Data.DataTable, whose typed columns convert each value to
' the field's type.
Namespace ADODB

    Public Enum ObjectStateEnum
        adStateClosed = 0
        adStateOpen = 1
    End Enum

    Public Enum CursorTypeEnum
        adOpenKeyset = 1
    End Enum

    Public Enum DataTypeEnum
        adInteger = 3
        adBoolean = 11
        adVariant = 12
    End Enum

    Public Class Recordset

        Friend ReadOnly Table As New System.Data.DataTable
        Friend Position As Integer
        Private ReadOnly RecordsetFields As New Fields(Me)

        Public Property CursorType As CursorTypeEnum
        Public Property State As ObjectStateEnum

        Public ReadOnly Property Fields() As Fields
            Get
                Return RecordsetFields
            End Get
        End Property

        Public Sub Open()
            State = ObjectStateEnum.adStateOpen
        End Sub

        Public Sub Close()
            Table.Clear()
            State = ObjectStateEnum.adStateClosed
        End Sub

        ''' <summary>
        ''' Adds an empty row and makes it the current one.
        ''' </summary>
        Public Sub AddNew()
            Table.Rows.Add(Table.NewRow())
            Position = Table.Rows.Count - 1
        End Sub

        Public Sub Update()
            Table.AcceptChanges()
        End Sub

        Public ReadOnly Property RecordCount() As Integer
            Get
                Return Table.Rows.Count
            End Get
        End Property

        Public Sub MoveFirst()
            Position = 0
        End Sub

        Public Sub MoveNext()
            Position += 1
        End Sub

        Public ReadOnly Property EOF() As Boolean
            Get
                Return Position >= Table.Rows.Count
            End Get
        End Property

    End Class

    Public Class Fields

        Private ReadOnly Owner As Recordset

        Friend Sub New(ByVal Owner As Recordset)
            Me.Owner = Owner
        End Sub

        Public Sub Append(ByVal Name As String, ByVal Type As DataTypeEnum)
            Select Case Type
                Case DataTypeEnum.adInteger
                    Owner.Table.Columns.Add(Name, GetType(Integer))
                Case DataTypeEnum.adBoolean
                    Owner.Table.Columns.Add(Name, GetType(Boolean))
                Case Else
                    Owner.Table.Columns.Add(Name, GetType(Object))
            End Select
        End Sub

        ''' <summary>
        ''' A field by its position or by its name.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Field
            Get
                If TypeOf Index Is String Then
                    Return New Field(Owner, Owner.Table.Columns(CStr(Index)))
                End If
                Return New Field(Owner, Owner.Table.Columns(CInt(Index)))
            End Get
        End Property

    End Class

    Public Class Field

        Private ReadOnly Owner As Recordset
        Private ReadOnly Column As System.Data.DataColumn

        Friend Sub New(ByVal Owner As Recordset, ByVal Column As System.Data.DataColumn)
            Me.Owner = Owner
            Me.Column = Column
        End Sub

        ''' <summary>
        ''' The value in the current row, converted to the field's type when it is set.
        ''' </summary>
        Public Property Value() As Object
            Get
                Return Owner.Table.Rows(Owner.Position)(Column)
            End Get
            Set(ByVal NewValue As Object)
                Owner.Table.Rows(Owner.Position)(Column) = NewValue
            End Set
        End Property

    End Class

End Namespace
