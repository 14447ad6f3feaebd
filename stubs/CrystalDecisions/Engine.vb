' Stand-in for the Crystal Reports engine: the report layouts (.rpt) and the renderer can't be had
' here. A report keeps the data tables and formula texts handed to it; the viewer shows them in a
' grid and PrintToPrinter writes them as text to standard output (there is no printer).
Imports System.ComponentModel
Imports System.Data
Imports System.Collections.Generic

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits Component

        Private ReadOnly mDefinition As New ReportDefinition
        Private ReadOnly mDatabase As New Database
        Private ReadOnly mDataDefinition As New DataDefinition

        Public ReadOnly Property ReportDefinition() As ReportDefinition
            Get
                Return mDefinition
            End Get
        End Property

        Public ReadOnly Property Database() As Database
            Get
                Return mDatabase
            End Get
        End Property

        Public ReadOnly Property DataDefinition() As DataDefinition
            Get
                Return mDataDefinition
            End Get
        End Property

        Public Sub SetDataSource(ByVal dataSet As DataSet)
            For Each t As DataTable In dataSet.Tables
                mDatabase.Tables(t.TableName).SetDataSource(dataSet)
            Next
        End Sub

        ' Releases the data handed to the report.
        Public Sub Close()
            ' Only the data tables are dropped here and the formula texts stay set, whereas
            ' Crystal Reports closes the whole report document.
            mDatabase.Tables.Clear()
        End Sub

        ''' <summary>
        ''' nCopies, collated, startPageN and endPageN are ignored here: the whole report is written
        ''' once as text to standard output, while Crystal Reports prints the given number of copies
        ''' of that page range to a printer.
        ''' </summary>
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            Console.Out.Write(ToText())
            Console.Out.Flush()
        End Sub

        ' The report as plain text: the formula fields, then each table with its rows.
        Friend Function ToText() As String
            Dim sb As New System.Text.StringBuilder
            For Each f As FormulaFieldDefinition In mDataDefinition.FormulaFields.All
                sb.AppendLine(f.Name & ": " & f.Text)
            Next
            For Each t As DataTable In mDatabase.Tables.Data
                sb.AppendLine("[" & t.TableName & "]")
                For Each r As DataRow In t.Rows
                    ' Rows the screen deleted (suppressed) are not printed, as the viewer does not show them.
                    If r.RowState = DataRowState.Deleted Then Continue For
                    sb.AppendLine(String.Join(vbTab, Array.ConvertAll(r.ItemArray, Function(o) Convert.ToString(o))))
                Next
            Next
            Return sb.ToString()
        End Function
    End Class

    Public Class ReportClass
        Inherits ReportDocument

        Private mResourceName As String

        ''' <summary>
        ''' The name is only stored in this stub, while Crystal Reports uses it to load the embedded
        ''' report layout.
        ''' </summary>
        Public Overridable Property ResourceName() As String
            Get
                Return mResourceName
            End Get
            Set(ByVal value As String)
                mResourceName = value
            End Set
        End Property
    End Class

    Public Class ReportDefinition
        Private ReadOnly mSections As New Sections

        Public ReadOnly Property Sections() As Sections
            Get
                Return mSections
            End Get
        End Property
    End Class

    Public Class Sections
        Private ReadOnly mItems As New List(Of Section)

        Default Public ReadOnly Property Item(ByVal index As Integer) As Section
            Get
                While mItems.Count <= index
                    mItems.Add(New Section)
                End While
                Return mItems(index)
            End Get
        End Property
    End Class

    Public Class Section
    End Class

    Public Class Database
        Private ReadOnly mTables As New Tables

        Public ReadOnly Property Tables() As Tables
            Get
                Return mTables
            End Get
        End Property
    End Class

    Public Class Tables
        Private ReadOnly mItems As New Dictionary(Of String, Table)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(ByVal name As String) As Table
            Get
                If Not mItems.ContainsKey(name) Then mItems(name) = New Table(name)
                Return mItems(name)
            End Get
        End Property

        Friend Sub Clear()
            mItems.Clear()
        End Sub

        ' The data tables handed to the report, in the order they were set.
        Friend ReadOnly Property Data() As List(Of DataTable)
            Get
                Dim list As New List(Of DataTable)
                For Each t As Table In mItems.Values
                    If t.Data IsNot Nothing Then list.Add(t.Data)
                Next
                Return list
            End Get
        End Property
    End Class

    Public Class Table
        Private ReadOnly mName As String
        Friend Data As DataTable

        Friend Sub New(ByVal name As String)
            mName = name
        End Sub

        ' The report reads the data set's table of this name.
        Public Sub SetDataSource(ByVal dataSet As DataSet)
            If dataSet.Tables.Contains(mName) Then Data = dataSet.Tables(mName).Copy()
        End Sub
    End Class

    Public Class DataDefinition
        Private ReadOnly mFormulaFields As New FormulaFieldDefinitions

        Public ReadOnly Property FormulaFields() As FormulaFieldDefinitions
            Get
                Return mFormulaFields
            End Get
        End Property
    End Class

    Public Class FormulaFieldDefinitions
        Private ReadOnly mItems As New Dictionary(Of String, FormulaFieldDefinition)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(ByVal name As String) As FormulaFieldDefinition
            Get
                If Not mItems.ContainsKey(name) Then mItems(name) = New FormulaFieldDefinition(name)
                Return mItems(name)
            End Get
        End Property

        Friend ReadOnly Property All() As ICollection(Of FormulaFieldDefinition)
            Get
                Return mItems.Values
            End Get
        End Property
    End Class

    Public Class FormulaFieldDefinition
        Friend ReadOnly Name As String
        Private mText As String = ""

        Friend Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public Property Text() As String
            Get
                Return mText
            End Get
            Set(ByVal value As String)
                mText = value
            End Set
        End Property
    End Class

End Namespace
