' Stands in for the platform library BCCAS: the grid's key, row-selection and update-setting types.
Namespace BCCAS.Data

    ''' <summary>Column name / value pairs that pick out a row of a GridView.</summary>
    Public Class PrimaryKey
        Inherits Dictionary(Of String, Object)
        Public Sub New()
            MyBase.New(StringComparer.OrdinalIgnoreCase)
        End Sub
    End Class

    Public Delegate Sub MethodInvoker()

    ''' <summary>Which row becomes current after GridView.UpdateDataSource when the key given is not found (or none is given).
    ''' None and its kin leave no current row (unless UpdateSettings.SelectFirstRow is given); the first-row kinds take the
    ''' first row; Last the last; every other kind keeps the row that was current (by its key columns, else by its index).
    ''' Список, the reload of every register by «Обновить», includes Return: a list keeps its place.</summary>
    <Flags>
    Public Enum RowSelect As Long
        None = 0
        [Default] = 1L << 0
        First = 1L << 1
        FirstRow = 1L << 2
        Top = 1L << 3
        FirstCode = 1L << 4
        Last = 1L << 5
        DoNotSelect = 1L << 6
        Skip = 1L << 7
        Ignore = 1L << 8
        Current = 1L << 9
        CurrentRow = 1L << 10
        SameIndex = 1L << 11
        ByIndex = 1L << 12
        Restore = 1L << 13
        [Return] = 1L << 14
        Old = 1L << 15
        Fixed = 1L << 16
        Reload = 1L << 17
        Key = 1L << 18
        ByKey = 1L << 19
        ByPK = 1L << 20
        ByPrimaryKeys = 1L << 21
        ByValue = 1L << 22
        ID = 1L << 23
        BRO_ID = 1L << 24
        [Single] = 1L << 25
        Multiple = 1L << 26
        Custom = 1L << 27
        NewRow = 1L << 28
        EditRow = 1L << 29
        Deleted = 1L << 30
        Down = 1L << 31
        Up = 1L << 32
        Prev = 1L << 33
        Number = 1L << 34
        Description = 1L << 35
        Necessary = 1L << 36
        ControlCurrentCell = 1L << 37
        ResetChoose = 1L << 38
        ResetChooseAndFind = 1L << 39
        All = 1L << 40
        Список = 1L << 41 Or [Return]
    End Enum

    ''' <summary>What GridView.UpdateDataSource keeps besides the data. KeepSelection keeps the chosen rows (by key);
    ''' SelectFirstRow takes the first row, whatever the RowSelect. The sort and filter of the grid are always kept.</summary>
    <Flags>
    Public Enum UpdateSettings
        None = 0
        [Default] = 0
        DefaultSettings = 0
        KeepSelection = 1
        SelectFirstRow = 2
        SaveSort = 4
        Filter = 8
        KeepEditProperties = 16
        DatasourceKeyFixed = 32
        AllowSetCurrentRow = 64
        ControlCurrentCell = 128
        ColumnsAndRows = 256
        All = 511
    End Enum

End Namespace
