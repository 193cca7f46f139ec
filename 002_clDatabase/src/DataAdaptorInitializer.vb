' Declares, as fields of a component that a designer can host, the ADO.NET objects for moving data
' between the program and its databases. These are many SQL Server commands in select, insert,
' update and delete sets, one SqlDataAdapter, an OLE DB adapter with four OLE DB commands, and one
' field each of the project types dsUsers and dsCustomerEntities. Every one of these fields is
' Friend and WithEvents, so code in the same assembly can read or replace it and bind handlers to
' it with Handles clauses. No field is assigned here, so each reference stays Nothing until it is
' set. A Windows Forms label among them marks a point in the declaration order that its name ties
' to an editing rule for insert commands.
#Region "Imports Statements"
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.ControlChars
#End Region

#Region "DataAdaptorInitializer"
Partial Public Class DataAdaptorInitializer
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The numeric suffix alone does not group a set: the delete and update commands here are
    ''' numbered 68, while the insert and select beside them are numbered 69, so a search for one
    ''' number finds only half of the four.
    ''' </summary>
    Friend WithEvents SqlDeleteCommand68 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand68 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand69 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand69 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' The same offset by one holds for this set (64 for delete and update, 65 for insert and
    ''' select) and for the 67 and 66 sets below, whereas the 52, 31, 18 and 10 sets use one number
    ''' for all four commands.
    ''' </summary>
    Friend WithEvents SqlDeleteCommand64 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand64 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand65 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand65 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand52 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand52 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand52 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand52 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand67 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand67 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand68 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand68 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand31 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand31 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand31 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand31 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand66 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand66 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand67 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand67 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand18 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand18 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand18 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand18 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Assigning a new object to a WithEvents field removes Handles-bound handlers from the old
    ''' object and adds them to the new one, so swapping a command at run time keeps its handlers
    ''' attached to whichever instance the field holds.
    ''' </summary>
    Friend WithEvents SqlDeleteCommand10 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand10 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand10 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand10 As System.Data.SqlClient.SqlCommand

    Friend WithEvents SqlDeleteCommand44 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand44 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand51 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Set 2 is split: its delete, update and insert commands sit here, but SqlSelectCommand2 is
    ''' declared after the insert command numbered 32.
    ''' </summary>
    Friend WithEvents SqlDeleteCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand32 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand32 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand2 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand32 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand32 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand66 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand66 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand65 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand12 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand12 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' WithEvents is allowed only on class or interface types, so dsUsers must be one; a Handles
    ''' clause naming DsUsers1 binds to events that dsUsers exposes.
    ''' </summary>
    Friend WithEvents DsUsers1 As dsUsers
    Friend WithEvents SqlUpdateCommand12 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand12 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand29 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand29 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand29 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand29 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand70 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand70 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand69 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand69 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand28 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand28 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand28 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand28 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand6 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand6 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand6 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand6 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand9 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand1 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' SqlDataAdapter1 is the only SqlDataAdapter declared, and nothing in these declarations ties
    ''' a command field to it. When an adapter's Update runs, it executes its InsertCommand,
    ''' UpdateCommand or DeleteCommand for each Added, Modified or Deleted row, so a command field
    ''' takes part in saving only once it is assigned to one of those properties.
    ''' </summary>
    Friend WithEvents SqlDataAdapter1 As System.Data.SqlClient.SqlDataAdapter
    Friend WithEvents SqlSelectCommand24 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand24 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand24 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand24 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand11 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand11 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand9 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand11 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand11 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand71 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand71 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand70 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand70 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand49 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand49 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand49 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand49 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand9 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand72 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand72 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand71 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand71 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' The field's name states a rule for every adaptor declared above it: its insert command must
    ''' have the rowversion columns removed from the inserted columns, since SQL Server refuses an
    ''' explicit value for a rowversion column, and the name asks that it be put back above here
    ''' after regeneration. Because the rule is tied to position, moving a command declaration
    ''' across this line changes whether the rule covers it.
    ''' </summary>
    Friend WithEvents All_adaptors_above_this_must_have_their_rowversion_columns_removed_from_the_insert_portion_of_the_insert_command_Put_it_back_above_here_when_you_regenerate As System.Windows.Forms.Label
    ''' <summary>
    ''' The label's rule, as its name words it, does not reach the commands declared from here down.
    ''' </summary>
    Friend WithEvents SqlSelectCommand23 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand23 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand23 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand23 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand9 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand73 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand73 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand72 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand72 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' daRegistry is the only OLE DB adapter, and an OleDbDataAdapter accepts only OleDbCommand
    ''' objects as its select, insert, update and delete commands, which is the type of the four
    ''' OleDb fields after it. OLE DB text commands bind parameters by position through ? markers,
    ''' not by name, so parameter order in the command text must match the order of the Parameters
    ''' collection.
    ''' </summary>
    Friend WithEvents daRegistry As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbInsertCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbUpdateCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents OleDbDeleteCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents SqlSelectCommand57 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand57 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Like DsUsers1, this field is of a project type and is declared between command fields; its
    ''' place in the list does not link it to the 57 set around it.
    ''' </summary>
    Friend WithEvents DsCustomerEntities1 As dsCustomerEntities
    Friend WithEvents SqlUpdateCommand57 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand57 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand17 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand17 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand17 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand17 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand42 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand42 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand42 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand42 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand13 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand13 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand13 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Sets 56 and 55 are declared in the order delete, update, insert, select, the reverse of most
    ''' sets; apart from the label's above-or-below rule, the order of these field declarations has
    ''' no effect on how the commands run.
    ''' </summary>
    Friend WithEvents SqlDeleteCommand56 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand56 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand56 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand56 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand55 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand55 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand55 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand55 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand3 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand41 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand41 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand41 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand41 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand40 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand40 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand40 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand40 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand22 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand22 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand22 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand22 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand46 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand46 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand46 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand46 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Set 50 is spread across this last block: SqlDeleteCommand50 is here, SqlUpdateCommand50 sits
    ''' between select 53 and insert 53, and select and insert 50 come at the very end.
    ''' </summary>
    Friend WithEvents SqlDeleteCommand50 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand34 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand21 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand21 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand21 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand21 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand38 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand38 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand38 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand38 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand53 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand50 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand53 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand53 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand53 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlSelectCommand54 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand54 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlUpdateCommand54 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlDeleteCommand54 As System.Data.SqlClient.SqlCommand
    ''' <summary>
    ''' These two close set 50, and as the last declarations they sit furthest below the label,
    ''' outside the rule its name states.
    ''' </summary>
    Friend WithEvents SqlSelectCommand50 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlInsertCommand50 As System.Data.SqlClient.SqlCommand

#End Region

End Class
#End Region
