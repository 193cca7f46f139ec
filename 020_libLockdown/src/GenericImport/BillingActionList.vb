' Defines the import actions that are run against a record while an import is processed. Each
' action is built from an ImportField and a set of conditions and is handed to the Action base
' class. Its ExecuteData override receives either the target object itself or an ActionData
' wrapper, and unwraps the wrapper before doing any work. PropertyAction writes parsed field
' values onto an object by reflection. The other actions change a FinancialEntity: they release
' it, log a resident event, or add or remove a named restriction. The actions that implement
' IEntityReleaseAction describe themselves through four string properties, ActionType, ActionName,
' DataValue1 and DataValue2.
Namespace GenericImport

    ''' <summary>
    ''' Sets one or more properties on an object of _DataType, using either the field's parsed value
    ''' or a fixed bypass value that was given when the action was built.
    ''' </summary>
    Public Class PropertyAction

        Inherits Action
        Implements IEntityReleaseAction

        Dim _PropertyName As String
        Dim _DataType As Type
        ''' <summary>
        ''' Holds the space-separated parts of the property name. A name with no space gives a
        ''' one-element array, so the multi-property path in ExecuteData can always index it.
        ''' </summary>
        Dim _PropertyNames() As String

        ''' <summary>
        ''' When this is not Nothing, it replaces the parsed field value. ExecuteData overwrites it
        ''' with its value converted to the target property's type.
        ''' </summary>
        Protected _ByPassValue As Object

        Public ReadOnly Property Name() As String
            Get
                Return _PropertyName
            End Get
        End Property

        Public ReadOnly Property PropertyValue() As Object
            Get
                Return _ByPassValue
            End Get
        End Property

        Public ReadOnly Property PropertyType() As Type
            Get
                Return _DataType
            End Get
        End Property

        Public Sub New(ImportField As ImportField, PropertyName As String, DataType As System.Type, Conditions() As ActionCondition, ByPassValue As Object)

            MyBase.New(ImportField, Conditions)

            Me._PropertyName = PropertyName
            Me._DataType = DataType
            ' A name such as "City State" is split into {"City", "State"}, and each part is later
            ' matched by position against an array parsed from the field.
            If PropertyName.IndexOf(" ") >= 0 Then
                Me._PropertyNames = PropertyName.Split(" "c)
            Else
                ReDim Me._PropertyNames(0)
                Me._PropertyNames(0) = PropertyName
            End If
            Me._ByPassValue = ByPassValue

        End Sub

        Public ReadOnly Property DataType() As Type
            Get
                Return _DataType
            End Get
        End Property

        Public ReadOnly Property ActionType() As String Implements IEntityReleaseAction.ActionType
            Get
                Return "PropertyAction"
            End Get
        End Property

        Public ReadOnly Property ActionName() As String Implements IEntityReleaseAction.ActionName
            Get
                Return Me.Name
            End Get
        End Property

        ''' <summary>
        ''' For this action the descriptor carries the target type name in the first value and the
        ''' bypass value in the second.
        ''' </summary>
        Public ReadOnly Property DataValue1() As String Implements IEntityReleaseAction.DataValue1
            Get
                Return PropertyType.ToString
            End Get
        End Property

        Public ReadOnly Property DataValue2() As String Implements IEntityReleaseAction.DataValue2
            Get
                Return PropertyValue
            End Get
        End Property

        ''' <summary>
        ''' Unwraps ActionData into _DataType and then chooses one of two paths. With no bypass
        ''' value and a String() parsed value, each element is written to the property at the same
        ''' index. Otherwise the single named property receives either the parsed value or the
        ''' converted bypass value.
        ''' </summary>
        Protected Overrides Sub ExecuteData(Data As Object)

            ' The match must be on the exact type, so a subclass of _DataType is not accepted
            ' directly. Only an ActionData wrapper, or the exact type, gets past this check.
            If Data.GetType IsNot Me._DataType Then
                If Data.GetType Is GetType(ActionData) Then
                    Data = CType(Data, ActionData).GetValue(Me._DataType)
                Else
                    Throw New System.Exception("Data must be of type " & Me._DataType.Name)
                End If
            End If

            ' For the array path, both conditions must hold. When a bypass value is given, the
            ' parsed array is ignored and the whole name is used as a single property name.
            If Me._ByPassValue Is Nothing AndAlso Me._ImportField.ParsedValue.GetType Is GetType(String()) Then

                Dim ImportFieldArray As Array = Me._ImportField.ParsedValue
                For PropertyCount As Integer = 0 To Me._PropertyNames.Length - 1

                    Dim ImportProperty As System.Reflection.PropertyInfo = Me._DataType.GetProperty(Me._PropertyNames(PropertyCount))
                    ' The array may be shorter than the list of names. For example, names {"City",
                    ' "State"} and parsed value {"Austin"} set only City and leave State
                    ' unchanged.
                    If ImportFieldArray.Length > PropertyCount Then
                        Me.SetPropertyValue(ImportProperty, Data, ImportFieldArray(PropertyCount))
                    End If

                Next

            Else

                Dim ImportProperty As System.Reflection.PropertyInfo = Me._DataType.GetProperty(Me._PropertyName)
                ' Fails early with a message naming the property and the type, so that a missing
                ' property does not surface later as a null reference inside SetPropertyValue.
                If ImportProperty Is Nothing Then
                    Throw New System.Exception("Property " & Me._PropertyName & " doesn't exist on type " & Me._DataType.ToString)
                End If
                Try
                    If Me._ByPassValue Is Nothing Then
                        Me.SetPropertyValue(ImportProperty, Data, Me._ImportField.ParsedValue)
                    Else
                        ' Convert.ChangeType turns the bypass value into the property's type, for
                        ' example the string "5" into 5 for an Integer property. The result is
                        ' stored back into the field, so later runs start from the already
                        ' converted value.
                        Me._ByPassValue = System.Convert.ChangeType(Me._ByPassValue, ImportProperty.PropertyType)
                        Me.SetPropertyValue(ImportProperty, Data, Me._ByPassValue)
                    End If
                Catch ex As System.Exception
                    ' Only a type mismatch, recognised by this exact message text, is rewrapped
                    ' with the source and target type names. All other exceptions are rethrown
                    ' unchanged.
                    If ex.Message = "Object type cannot be converted to target type." Then
                        If Me._ByPassValue Is Nothing Then
                            Throw New System.Exception("Parsed property was of type " & Me._ImportField.ParsedValue.GetType.ToString & " but target property was type " & ImportProperty.PropertyType.ToString, ex)
                        Else
                            Throw New System.Exception("Parsed property was of type " & Me._ByPassValue.GetType.ToString & " but target property was type " & ImportProperty.PropertyType.ToString, ex)
                        End If
                    Else
                        Throw
                    End If
                End Try

            End If

        End Sub

        ''' <summary>
        ''' Overridable point where a subclass can change how the value is assigned. The base
        ''' version assigns directly through PropertyInfo.SetValue and puts the parsed value's type
        ''' into its mismatch message.
        ''' </summary>
        Protected Overridable Sub SetPropertyValue(ImportProperty As System.Reflection.PropertyInfo, Instance As Object, Value As Object)

            Try
                ImportProperty.SetValue(Instance, Value, Nothing)
            Catch ex As System.Exception
                If ex.Message = "Object type cannot be converted to target type." Then
                    ' The message reports the type of the field's ParsedValue even when Value came
                    ' from one element of an array or from the bypass value.
                    Throw New System.Exception("Parsed property was of type " & Me._ImportField.ParsedValue.GetType.ToString & " but target property was type " & ImportProperty.PropertyType.ToString, ex)
                Else
                    Throw
                End If
            End Try

        End Sub

    End Class

    ''' <summary>
    ''' Typed wrappers over ActionList that accept and return PropertyAction. The Overloads keyword
    ''' leaves the untyped base members available too.
    ''' </summary>
    Public Class PropertyActionList

        Inherits ActionList

        Public Overloads Function Add(PropertyAction As PropertyAction) As Integer

            Return MyBase.Add(PropertyAction)

        End Function

        Public Overloads Sub Remove(PropertyAction As PropertyAction)

            MyBase.Remove(PropertyAction)

        End Sub

        Public Overloads Function Contains(PropertyAction As PropertyAction) As Boolean

            Return MyBase.Contains(PropertyAction)

        End Function

        Public Overloads Function IndexOf(PropertyAction As PropertyAction) As Integer

            Return MyBase.IndexOf(PropertyAction)

        End Function

        Public Overloads Function IndexOf(PropertyAction As PropertyAction, startindex As Integer) As Integer

            Return MyBase.IndexOf(PropertyAction, startindex)

        End Function

        Public Overloads Function IndexOf(PropertyAction As PropertyAction, StartIndex As Integer, Count As Integer) As Integer

            Return MyBase.IndexOf(PropertyAction, StartIndex, Count)

        End Function

        Public Overloads Function LastIndexOf(PropertyAction As PropertyAction) As Integer

            Return MyBase.LastIndexOf(PropertyAction)

        End Function

        Public Overloads Function LastIndexOf(PropertyAction As PropertyAction, StartIndex As Integer) As Integer

            Return MyBase.LastIndexOf(PropertyAction, StartIndex)

        End Function

        Public Overloads Function LastIndexOf(PropertyAction As PropertyAction, StartIndex As Integer, Count As Integer) As Integer

            Return MyBase.LastIndexOf(PropertyAction, StartIndex, Count)

        End Function

        Public Overloads Sub Insert(Index As Integer, PropertyAction As PropertyAction)

            MyBase.Insert(Index, PropertyAction)

        End Sub

        Default Public Overloads Property Item(Index As Integer) As PropertyAction
            Get
                ' The getter converts the base list's element to PropertyAction, so an element of
                ' another type added through the base members fails here.
                Return MyBase.Item(Index)
            End Get
            Set(value As PropertyAction)
                MyBase.Item(Index) = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Releases an active FinancialEntity. It can first release every active resident property
    ''' linked to the entity.
    ''' </summary>
    Public Class ReleaseAction

        Inherits Action

        ''' <summary>
        ''' When True, the entity's active properties are released before the entity itself.
        ''' </summary>
        Dim _ReleaseProperty As Boolean = False

        Public Sub New(ImportField As ImportField, Conditions() As ActionCondition, ReleaseProperty As Boolean)

            MyBase.New(ImportField, Conditions)
            Me._ReleaseProperty = ReleaseProperty

        End Sub

        Protected Overrides Sub ExecuteData(Data As Object)

            ' Accepts an exact FinancialEntity or an ActionData that can give one. Anything else
            ' throws.
            If Data.GetType IsNot GetType(FinancialEntity) Then
                If Data.GetType Is GetType(ActionData) Then
                    Data = CType(Data, ActionData).GetValue(GetType(FinancialEntity))
                Else
                    Throw New Exception("Data for ReleaseAction must be of type FinancialEntity")
                End If
            End If

            Dim Entity As FinancialEntity = CType(Data, FinancialEntity)

            ' An inactive entity is skipped completely, so running this action again on an already
            ' released entity does nothing.
            If Entity.IsActive Then

                If Me._ReleaseProperty Then

                    Dim PropertyList As New ResidentPropertyList()
                    ' Loads the active resident properties of this entity by EntityID. The loop
                    ' below releases each one with "Self" and the current date.
                    Call PropertyList.DBFind(True, ResidentPropertyList.DBFindEnum.ByEntityIDActive, Entity.EntityID, Nothing, 0)

                    For Each Prop As ResidentProperty In PropertyList

                        Call Prop.Release("Self", modMisc.DateNow, Nothing)

                    Next

                End If


                ' Releases the entity with the NoDisburse type, the current date and time for both
                ' date arguments, and the automatic refund setting read from the global user
                ' options.
                Call Entity.ReleaseResidentOrig(FinancialEntity.ResidentReleaseType.NoDisburse, "", "AUTOMATIC RELEASE BY LANDAVEL", 0, False, Nothing, False, Date.Now, Date.Now, "", 0, 0, Nothing, Globals.GlobalSettings.UserOptions.AutoPaymentRefundEnabled(""))

            End If

        End Sub

    End Class

    ''' <summary>
    ''' Records a resident event on a FinancialEntity. The event kind is chosen by the configured
    ''' action name.
    ''' </summary>
    Public Class ResidentEventAction

        Inherits Action
        Implements IEntityReleaseAction

        Dim _ActionName As String
        Dim _iTransID As String

        Public ReadOnly Property Name() As String
            Get
                Return Me._ActionName
            End Get
        End Property

        Public ReadOnly Property ActionType() As String Implements IEntityReleaseAction.ActionType
            Get
                Return "ResidentEventAction"
            End Get
        End Property

        Public ReadOnly Property ActionName() As String Implements IEntityReleaseAction.ActionName
            Get
                Return Me.Name
            End Get
        End Property

        Public ReadOnly Property DataValue1() As String Implements IEntityReleaseAction.DataValue1
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property DataValue2() As String Implements IEntityReleaseAction.DataValue2
            Get
                Return String.Empty
            End Get
        End Property

        ''' <summary>
        ''' The transaction ID is taken as a Long and stored in a String field.
        ''' </summary>
        Public Sub New(ImportField As ImportField, Conditions() As ActionCondition, ActionName As String, iTransID As Long)

            MyBase.New(ImportField, Conditions)

            Me._ActionName = ActionName
            Me._iTransID = iTransID

        End Sub

        Protected Overrides Sub ExecuteData(Data As Object)

            If Data.GetType IsNot GetType(FinancialEntity) Then
                If Data.GetType Is GetType(ActionData) Then
                    Data = CType(Data, ActionData).GetValue(GetType(FinancialEntity))
                Else
                    Throw New Exception("Data for ResidentEventAction must be of type FinancialEntity")
                End If
            End If

            Dim Entity As FinancialEntity = CType(Data, FinancialEntity)

            ' The name is mapped to a ResidentEvent.Actions value only at execution time. A name
            ' that is not listed therefore passes construction and throws only when the action
            ' runs.
            Dim Action As ResidentEvent.Actions

            Select Case Me._ActionName
                Case "PlanCreated" : Action = ResidentEvent.Actions.PlanCreated
                Case "PlanClosed" : Action = ResidentEvent.Actions.PlanClosed
                Case "PlanExported" : Action = ResidentEvent.Actions.PlanExported
                Case "PlanUpdated" : Action = ResidentEvent.Actions.PlanUpdated
                Case "AgreementFormAttached" : Action = ResidentEvent.Actions.AgreementFormAttached
                Case "AuthorizeContact" : Action = ResidentEvent.Actions.AuthorizeContact
                Case "PlanReopened" : Action = ResidentEvent.Actions.PlanReopened
                Case "SecondLetterSent" : Action = ResidentEvent.Actions.SecondLetterSent
                Case "ThirdLetterSent" : Action = ResidentEvent.Actions.ThirdLetterSent
                Case "MissedPaymentLetterSent" : Action = ResidentEvent.Actions.MissedPaymentLetterSent
                Case "UpdatedComments" : Action = ResidentEvent.Actions.UpdatedComments
                Case "DebtAdded" : Action = ResidentEvent.Actions.DebtAdded
                Case "CardLoad" : Action = ResidentEvent.Actions.CardLoad
                Case "CardUnload" : Action = ResidentEvent.Actions.CardUnload
                Case "FirstLetterSent" : Action = ResidentEvent.Actions.FirstLetterSent
                Case Else : Throw New Exception("Invalid EventAction")
            End Select

            ' Each run creates its event with a new Guid and an empty PaymentPlanList.
            Call Entity.CreateResidentEvent(Action, Guid.NewGuid, New PaymentPlanList())

        End Sub

    End Class


    ''' <summary>
    ''' Base class for actions on one named restriction. The restriction is looked up in the
    ''' database once, when the action is built, and the result is reused every time the action
    ''' runs.
    ''' </summary>
    Public MustInherit Class RestrictionAction

        Inherits Action

        Protected _Restriction As Restriction

        Public ReadOnly Property Name() As String
            Get
                Return _Restriction.Name
            End Get
        End Property

        Public Sub New(ImportField As ImportField, Conditions() As ActionCondition, RestrictionName As String)

            MyBase.New(ImportField, Conditions)

            Dim RestList As New RestrictionList
            ' Building an instance needs database access. If several restrictions share the name,
            ' the first one returned is used.
            Call RestList.dbfind(RestrictionList.DBFindEnum.ByName, RestrictionName)

            If RestList.Count = 0 Then
                Throw New System.Exception("Could not find restriction with name " & RestrictionName)
            Else
                Me._Restriction = RestList.Item(0)
            End If

        End Sub

    End Class

    ''' <summary>
    ''' Adds the restriction to an entity unless an active assignment already exists. It can also
    ''' set a date for automatic removal.
    ''' </summary>
    Public Class RestrictionAssignAction

        Inherits RestrictionAction
        Implements IEntityReleaseAction

        ''' <summary>
        ''' A value of 0 or less means the assignment has no automatic removal date.
        ''' </summary>
        Dim _RemoveAfterDays As Integer

        Public ReadOnly Property RemoveDays() As Integer
            Get
                Return _RemoveAfterDays
            End Get
        End Property

        Public ReadOnly Property ActionType() As String Implements IEntityReleaseAction.ActionType
            Get
                Return "RestrictionAssignAction"
            End Get
        End Property

        Public ReadOnly Property ActionName() As String Implements IEntityReleaseAction.ActionName
            Get
                Return Me.Name
            End Get
        End Property

        Public ReadOnly Property DataValue1() As String Implements IEntityReleaseAction.DataValue1
            Get
                Return Me.RemoveDays.ToString
            End Get
        End Property

        Public ReadOnly Property DataValue2() As String Implements IEntityReleaseAction.DataValue2
            Get
                Return String.Empty
            End Get
        End Property

        Public Sub New(ImportField As ImportField, Conditions() As ActionCondition, RestrictionName As String, RemoveAfterDays As Integer)

            MyBase.New(ImportField, Conditions, RestrictionName)

            Me._RemoveAfterDays = RemoveAfterDays

        End Sub

        Protected Overrides Sub ExecuteData(Data As Object)

            If Data.GetType IsNot GetType(FinancialEntity) Then
                If Data.GetType Is GetType(ActionData) Then
                    Data = CType(Data, ActionData).GetValue(GetType(FinancialEntity))
                Else
                    Throw New Exception("Invalid Data object for RestrictionAssign action.  Requires FinancialEntity.  Provided " & Data.GetType.Name)
                End If
            End If

            Dim Entity As FinancialEntity = CType(Data, FinancialEntity)

            Dim RestrictAssList As New RestrictionAssignmentList
            ' Looks for an active assignment of this restriction to this entity, so that running
            ' the action again does not create a duplicate.
            Call RestrictAssList.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionAndEntityIDActive, Me._Restriction.RestrictionID, Entity.EntityID)

            If RestrictAssList.Count = 0 Then

                Dim RestrictAssign As New RestrictionAssignment
                RestrictAssign.EntityID = Entity.EntityID
                RestrictAssign.RestrictionID = Me._Restriction.RestrictionID
                ' For example, a value of 30 marks the assignment for automatic removal 30 days
                ' after today.
                If Me._RemoveAfterDays > 0 Then
                    RestrictAssign.IsAutoRemove = True
                    RestrictAssign.DateRemove = modMisc.DateToday.AddDays(Me._RemoveAfterDays)
                End If
                RestrictAssign.DBNew(Nothing)

            End If

        End Sub

    End Class

    ''' <summary>
    ''' Removes every active assignment of the restriction from the entity. It has no settings
    ''' beyond the restriction name.
    ''' </summary>
    Public Class RestrictionRemoveAction

        Inherits RestrictionAction
        Implements IEntityReleaseAction

        Public Sub New(ImportField As ImportField, Conditions() As ActionCondition, RestrictionName As String)

            MyBase.New(ImportField, Conditions, RestrictionName)

        End Sub

        Public ReadOnly Property ActionType() As String Implements IEntityReleaseAction.ActionType
            Get
                Return "RestrictionRemoveAction"
            End Get
        End Property

        Public ReadOnly Property ActionName() As String Implements IEntityReleaseAction.ActionName
            Get
                Return Me.Name
            End Get
        End Property

        Public ReadOnly Property DataValue1() As String Implements IEntityReleaseAction.DataValue1
            Get
                Return String.Empty
            End Get
        End Property

        Public ReadOnly Property DataValue2() As String Implements IEntityReleaseAction.DataValue2
            Get
                Return String.Empty
            End Get
        End Property

        Protected Overrides Sub ExecuteData(Data As Object)

            If Data.GetType IsNot GetType(FinancialEntity) Then
                If Data.GetType Is GetType(ActionData) Then
                    Data = CType(Data, ActionData).GetValue(GetType(FinancialEntity))
                Else
                    Throw New Exception("Invalid Data object for RestrictionRemove action.  Requires FinancialEntity.  Provided " & Data.GetType.Name)
                End If
            End If

            Dim Entity As FinancialEntity = CType(Data, FinancialEntity)

            Dim RestrictAssList As New RestrictionAssignmentList
            ' Uses the same active-assignment lookup as the assign action. When nothing matches,
            ' the loop does nothing.
            Call RestrictAssList.DBFind(RestrictionAssignmentList.DBFindEnum.ByRestrictionAndEntityIDActive, Me._Restriction.RestrictionID, Entity.EntityID)

            For Each RestrictAss As RestrictionAssignment In RestrictAssList

                ' Each assignment is first marked removed in memory and then saved with DBUpdate.
                ' Without the update, the change would not be written to the database.
                Call RestrictAss.RemoveAssignment()
                Call RestrictAss.DBUpdate(Nothing)

            Next

        End Sub

    End Class
End Namespace
