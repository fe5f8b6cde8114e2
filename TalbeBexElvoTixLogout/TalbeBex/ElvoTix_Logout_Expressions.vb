Option Strict Off
Option Explicit On
Option Infer Off

Namespace Global.TalbeBex
    ''' <summary>
    ''' This is the compiled expression root for the logout step. CanExecuteExpression maps each
    ''' expression text, type, reference flag and scope to an id from 0 to 7. Both InvokeExpression
    ''' overloads and GetExpressionTreeForExpression then dispatch on that id.
    ''' </summary>
    Public Class ElvoTix_Logout_Expressions
        Implements ICompiledExpressionRoot
        
        ''' <summary>
        ''' The workflow activity whose expressions are served here. It must not be Nothing, and it
        ''' is passed to every data-context cache lookup and to GetLocation, so each cached context
        ''' is tied to this root.
        ''' </summary>
        Private rootActivity As Activity
        
        ''' <summary>
        ''' Filled lazily from rootActivity on the first InvokeExpression call that has an activity
        ''' context, then reused. The cache helper needs this value, so it must be set before any
        ''' cache lookup.
        ''' </summary>
        Private dataContextActivities As Object
        
        ''' <summary>
        ''' Passed unchanged to both the activities lookup and the cache lookup. Nothing here
        ''' changes it, so every lookup is made for the implementation side of the root.
        ''' </summary>
        Private forImplementation As Boolean = true
        
        Public Sub New(ByVal rootActivity As Activity)
            MyBase.New
            ' Rejecting Nothing here stops the lazy lookup in InvokeExpression from running later
            ' on a missing root.
            If (rootActivity Is Nothing) Then
                Throw New ArgumentNullException("rootActivity")
            End If
            Me.rootActivity = rootActivity
        End Sub
        
        ''' <summary>
        ''' Reports VB as the expression language, which is the syntax of the expression texts that
        ''' CanExecuteExpression compares against.
        ''' </summary>
        <GeneratedCodeAttribute("UiPath.Workflow", "6.0.0.0"),  _
         EditorBrowsableAttribute(EditorBrowsableState.Never),  _
         BrowsableAttribute(false)>  _
        Public Function GetLanguage() As String Implements ICompiledExpressionRoot.GetLanguage
            Return "VB"
        End Function
        
        ''' <summary>
        ''' Evaluates an expression by id against the running activity context. Each branch takes
        ''' its data context from a cache kept per activity context instead of building one per
        ''' call, then reads the matching value. Ids outside 0 to 7 fall through to Nothing.
        ''' </summary>
        <GeneratedCodeAttribute("UiPath.Workflow", "6.0.0.0"),  _
         EditorBrowsableAttribute(EditorBrowsableState.Never),  _
         BrowsableAttribute(false)>  _
        Public Function InvokeExpression(ByVal expressionId As Integer, ByVal locations As IList(Of LocationReference), ByVal activityContext As ActivityContext) As Object Implements ICompiledExpressionRoot.InvokeExpression
            ' The activities list depends only on the root and the flag, so it is looked up once
            ' and kept in the field for every later call.
            If (Me.dataContextActivities Is Nothing) Then
                Me.dataContextActivities = ElvoTix_Logout_Expressions_TypedDataContext0_ForReadOnly.GetDataContextActivitiesHelper(Me.rootActivity, Me.forImplementation)
            End If
            If (expressionId = 0) Then
                ' The cache is asked for two slots. Slot 0 holds the read-only context used by ids
                ' 0, 1, 2 and 4 to 7, and slot 1 holds the writable context used only by id 3, so
                ' neither type is ever cast to the other.
                Dim dataContexts As CompiledDataContext() = ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly.GetCompiledDataContextCacheHelper(Me.dataContextActivities, activityContext, Me.rootActivity, Me.forImplementation, 2)
                ' On a cache miss the context is created with computelocationsOffset true, so it
                ' works out where its two variables sit in locations. Later calls for the same
                ' activity context find the slot already filled.
                If (dataContexts(0)  _
                            Is Nothing) Then
                    dataContexts(0) = New ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly(locations, activityContext, true)
                End If
                ' The cast holds because every branch that fills slot 0 fills it with the
                ' read-only type.
                Dim dataContext As ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly = CType(dataContexts(0),ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly)
                ' Id 0 yields the Boolean compile-time flag read by __Expr0Get.
                Return dataContext.ValueType___Expr0Get
            End If
            If (expressionId = 1) Then
                Dim dataContexts As CompiledDataContext() = ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly.GetCompiledDataContextCacheHelper(Me.dataContextActivities, activityContext, Me.rootActivity, Me.forImplementation, 2)
                If (dataContexts(0)  _
                            Is Nothing) Then
                    dataContexts(0) = New ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly(locations, activityContext, true)
                End If
                Dim dataContext As ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly = CType(dataContexts(0),ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly)
                ' Id 1 reads Environment.CurrentDirectory as a plain value. Id 3 below uses the
                ' same text as an assignable reference.
                Return dataContext.ValueType___Expr1Get
            End If
            If (expressionId = 2) Then
                Dim dataContexts As CompiledDataContext() = ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly.GetCompiledDataContextCacheHelper(Me.dataContextActivities, activityContext, Me.rootActivity, Me.forImplementation, 2)
                If (dataContexts(0)  _
                            Is Nothing) Then
                    dataContexts(0) = New ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly(locations, activityContext, true)
                End If
                Dim dataContext As ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly = CType(dataContexts(0),ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly)
                ' Id 2 yields the content folder path built by __Expr2Get.
                Return dataContext.ValueType___Expr2Get
            End If
            If (expressionId = 3) Then
                ' Only id 3 uses the writable context type and slot 1 of the same two-slot cache,
                ' because it must hand back something that can be assigned to.
                Dim dataContexts As CompiledDataContext() = ElvoTix_Logout_Expressions_TypedDataContext2.GetCompiledDataContextCacheHelper(Me.dataContextActivities, activityContext, Me.rootActivity, Me.forImplementation, 2)
                If (dataContexts(1)  _
                            Is Nothing) Then
                    dataContexts(1) = New ElvoTix_Logout_Expressions_TypedDataContext2(locations, activityContext, true)
                End If
                Dim dataContext As ElvoTix_Logout_Expressions_TypedDataContext2 = CType(dataContexts(1),ElvoTix_Logout_Expressions_TypedDataContext2)
                ' Id 3 returns a location built from the getter and setter pair instead of a
                ' value, so the caller can both read and assign Environment.CurrentDirectory
                ' through it. The id, the root and the activity context are passed along with the
                ' two accessors.
                Return dataContext.GetLocation(Of String)(AddressOf dataContext.ValueType___Expr3Get, AddressOf dataContext.ValueType___Expr3Set, expressionId, Me.rootActivity, activityContext)
            End If
            If (expressionId = 4) Then
                Dim dataContexts As CompiledDataContext() = ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly.GetCompiledDataContextCacheHelper(Me.dataContextActivities, activityContext, Me.rootActivity, Me.forImplementation, 2)
                If (dataContexts(0)  _
                            Is Nothing) Then
                    dataContexts(0) = New ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly(locations, activityContext, true)
                End If
                Dim dataContext As ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly = CType(dataContexts(0),ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly)
                ' Id 4 yields the fixed entry log message as an Object.
                Return dataContext.ValueType___Expr4Get
            End If
            If (expressionId = 5) Then
                Dim dataContexts As CompiledDataContext() = ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly.GetCompiledDataContextCacheHelper(Me.dataContextActivities, activityContext, Me.rootActivity, Me.forImplementation, 2)
                If (dataContexts(0)  _
                            Is Nothing) Then
                    dataContexts(0) = New ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly(locations, activityContext, true)
                End If
                Dim dataContext As ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly = CType(dataContexts(0),ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly)
                ' Id 5 yields the in_Browser argument, read from locations at the offset worked
                ' out when the context was built.
                Return dataContext.ValueType___Expr5Get
            End If
            If (expressionId = 6) Then
                Dim dataContexts As CompiledDataContext() = ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly.GetCompiledDataContextCacheHelper(Me.dataContextActivities, activityContext, Me.rootActivity, Me.forImplementation, 2)
                If (dataContexts(0)  _
                            Is Nothing) Then
                    dataContexts(0) = New ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly(locations, activityContext, true)
                End If
                Dim dataContext As ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly = CType(dataContexts(0),ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly)
                ' Id 6 yields the fixed exit log message as an Object.
                Return dataContext.ValueType___Expr6Get
            End If
            If (expressionId = 7) Then
                Dim dataContexts As CompiledDataContext() = ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly.GetCompiledDataContextCacheHelper(Me.dataContextActivities, activityContext, Me.rootActivity, Me.forImplementation, 2)
                If (dataContexts(0)  _
                            Is Nothing) Then
                    dataContexts(0) = New ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly(locations, activityContext, true)
                End If
                Dim dataContext As ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly = CType(dataContexts(0),ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly)
                ' Id 7 yields the ____currentDirectory____ variable, which sits one slot after
                ' in_Browser.
                Return dataContext.ValueType___Expr7Get
            End If
            ' Any id that CanExecuteExpression never hands out ends up here.
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Evaluates an expression by id against concrete locations, with no activity context.
        ''' Unlike the other overload it caches nothing: every call builds a fresh data context.
        ''' That context takes its offset from the locations count minus the expected count recorded
        ''' by the last Validate call of its type.
        ''' </summary>
        <GeneratedCodeAttribute("UiPath.Workflow", "6.0.0.0"),  _
         EditorBrowsableAttribute(EditorBrowsableState.Never),  _
         BrowsableAttribute(false)>  _
        Public Function InvokeExpression(ByVal expressionId As Integer, ByVal locations As IList(Of Location)) As Object Implements ICompiledExpressionRoot.InvokeExpression
            If (expressionId = 0) Then
                ' With computelocationsOffset true, the offset is locations.Count minus 2, once
                ' Validate has run for this type. For 6 locations that gives 4, so in_Browser is
                ' read from index 4 and ____currentDirectory____ from index 5.
                Dim dataContext As ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly = New ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly(locations, true)
                Return dataContext.ValueType___Expr0Get
            End If
            If (expressionId = 1) Then
                Dim dataContext As ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly = New ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly(locations, true)
                Return dataContext.ValueType___Expr1Get
            End If
            If (expressionId = 2) Then
                Dim dataContext As ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly = New ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly(locations, true)
                Return dataContext.ValueType___Expr2Get
            End If
            If (expressionId = 3) Then
                Dim dataContext As ElvoTix_Logout_Expressions_TypedDataContext2 = New ElvoTix_Logout_Expressions_TypedDataContext2(locations, true)
                ' The two-argument GetLocation is used because there is no activity context here.
                ' The result still lets the caller read and write Environment.CurrentDirectory.
                Return dataContext.GetLocation(Of String)(AddressOf dataContext.ValueType___Expr3Get, AddressOf dataContext.ValueType___Expr3Set)
            End If
            If (expressionId = 4) Then
                Dim dataContext As ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly = New ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly(locations, true)
                Return dataContext.ValueType___Expr4Get
            End If
            If (expressionId = 5) Then
                Dim dataContext As ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly = New ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly(locations, true)
                Return dataContext.ValueType___Expr5Get
            End If
            If (expressionId = 6) Then
                Dim dataContext As ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly = New ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly(locations, true)
                Return dataContext.ValueType___Expr6Get
            End If
            If (expressionId = 7) Then
                Dim dataContext As ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly = New ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly(locations, true)
                Return dataContext.ValueType___Expr7Get
            End If
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Maps an expression's requested type, text and reference flag to an id, and checks that
        ''' the visible locations end with the two variables the context types expect. The tests run
        ''' in order and the first match wins. When none matches, the id is set to -1 and the result
        ''' is false.
        ''' </summary>
        <GeneratedCodeAttribute("UiPath.Workflow", "6.0.0.0"),  _
         EditorBrowsableAttribute(EditorBrowsableState.Never),  _
         BrowsableAttribute(false)>  _
        Public Function CanExecuteExpression(ByVal type As Type, ByVal expressionText As String, ByVal isReference As Boolean, ByVal locations As IList(Of LocationReference), ByRef expressionId As Integer) As Boolean Implements ICompiledExpressionRoot.CanExecuteExpression
            ' Each test compares the type by identity and the text by exact, case-sensitive
            ' equality. Any change in spacing or casing of an expression text in the workflow
            ' makes it fall through to -1.
            If ((Not (isReference) _
                        AndAlso ((type Is GetType(Boolean)) _
                        AndAlso (expressionText = "__TalbeBex.ElvoTix_Logout__.CompilationFlags.EnableCurrentDirectoryWrapper"))) _
                        AndAlso ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly.Validate(locations, true, 0)) Then
                expressionId = 0
                Return true
            End If
            ' Ids 1 and 3 share this text and type, and only isReference tells them apart: a
            ' read-only value here, an assignable location for id 3.
            If ((Not (isReference) _
                        AndAlso ((type Is GetType(String)) _
                        AndAlso (expressionText = "System.Environment.CurrentDirectory"))) _
                        AndAlso ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly.Validate(locations, true, 0)) Then
                expressionId = 1
                Return true
            End If
            ' The text must match character for character, including the doubled quotes VB uses
            ' inside string literals and the trailing C that marks a Char literal.
            If ((Not (isReference) _
                        AndAlso ((type Is GetType(String)) _
                        AndAlso (expressionText = "System.IO.Path.Combine(new System.IO.FileInfo(System.Type.GetType(""TalbeBex.ElvoTix_Logout, ElvoTix.ActivitiesV2"").Assembly.Location).Directory.FullName, ""..\..\content"".Replace(""\""C, System.IO.Path.DirectorySeparatorChar))"))) _
                        AndAlso ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly.Validate(locations, true, 0)) Then
                expressionId = 2
                Return true
            End If
            ' A reference request is validated against the writable context type. Its Validate
            ' records its own expected count, separate from the read-only type's, because each
            ' class declares its own shared field.
            If ((isReference _
                        AndAlso ((type Is GetType(String)) _
                        AndAlso (expressionText = "System.Environment.CurrentDirectory"))) _
                        AndAlso ElvoTix_Logout_Expressions_TypedDataContext2.Validate(locations, true, 0)) Then
                expressionId = 3
                Return true
            End If
            ' The type is Object, not String, so this literal matches only where the caller asks
            ' for an Object. __Expr4Get returns it as Object to fit.
            If ((Not (isReference) _
                        AndAlso ((type Is GetType(Object)) _
                        AndAlso (expressionText = """Enter 'ElvoTix_Logout'"""))) _
                        AndAlso ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly.Validate(locations, true, 0)) Then
                expressionId = 4
                Return true
            End If
            ' Matched only for exactly the UiElement type. A request for a base or derived type
            ' fails this test.
            If ((Not (isReference) _
                        AndAlso ((type Is GetType(UiPath.Core.UiElement)) _
                        AndAlso (expressionText = "in_Browser"))) _
                        AndAlso ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly.Validate(locations, true, 0)) Then
                expressionId = 5
                Return true
            End If
            If ((Not (isReference) _
                        AndAlso ((type Is GetType(Object)) _
                        AndAlso (expressionText = """Exit 'ElvoTix_Logout'"""))) _
                        AndAlso ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly.Validate(locations, true, 0)) Then
                expressionId = 6
                Return true
            End If
            ' This reads the workflow variable named ____currentDirectory____, unlike ids 1 and 3,
            ' which read the process-wide directory.
            If ((Not (isReference) _
                        AndAlso ((type Is GetType(String)) _
                        AndAlso (expressionText = "____currentDirectory____"))) _
                        AndAlso ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly.Validate(locations, true, 0)) Then
                expressionId = 7
                Return true
            End If
            ' -1 is outside 0 to 7. If a caller passes it on anyway, both InvokeExpression
            ' overloads and GetExpressionTreeForExpression return Nothing.
            expressionId = -1
            Return false
        End Function
        
        ''' <summary>
        ''' Returns a new, empty list for every id, unknown ones included.
        ''' </summary>
        <GeneratedCodeAttribute("UiPath.Workflow", "6.0.0.0"),  _
         EditorBrowsableAttribute(EditorBrowsableState.Never),  _
         BrowsableAttribute(false)>  _
        Public Function GetRequiredLocations(ByVal expressionId As Integer) As IList(Of String) Implements ICompiledExpressionRoot.GetRequiredLocations
            Return New List(Of String)
        End Function
        
        ''' <summary>
        ''' Returns the expression tree for an id, built on a context made from location references
        ''' alone. That constructor computes no offset, so the offset stays at its Integer default
        ''' of 0. Id 3 uses the writable context type, every other known id the read-only one, and
        ''' unknown ids get Nothing.
        ''' </summary>
        <GeneratedCodeAttribute("UiPath.Workflow", "6.0.0.0"),  _
         EditorBrowsableAttribute(EditorBrowsableState.Never),  _
         BrowsableAttribute(false)>  _
        Public Function GetExpressionTreeForExpression(ByVal expressionId As Integer, ByVal locationReferences As IList(Of LocationReference)) As Expression Implements ICompiledExpressionRoot.GetExpressionTreeForExpression
            If (expressionId = 0) Then
                Return New ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly(locationReferences).__Expr0GetTree
            End If
            If (expressionId = 1) Then
                Return New ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly(locationReferences).__Expr1GetTree
            End If
            If (expressionId = 2) Then
                Return New ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly(locationReferences).__Expr2GetTree
            End If
            If (expressionId = 3) Then
                Return New ElvoTix_Logout_Expressions_TypedDataContext2(locationReferences).__Expr3GetTree
            End If
            If (expressionId = 4) Then
                Return New ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly(locationReferences).__Expr4GetTree
            End If
            If (expressionId = 5) Then
                Return New ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly(locationReferences).__Expr5GetTree
            End If
            If (expressionId = 6) Then
                Return New ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly(locationReferences).__Expr6GetTree
            End If
            If (expressionId = 7) Then
                Return New ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly(locationReferences).__Expr7GetTree
            End If
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Base of the writable context chain; it holds no variables of its own. Its Validate
        ''' accepts the list and records an expected count of 0. Derived types pass
        ''' computelocationsOffset false to it, so it computes an offset only when built directly.
        ''' </summary>
        <GeneratedCodeAttribute("UiPath.Workflow", "6.0.0.0"),  _
         EditorBrowsableAttribute(EditorBrowsableState.Never),  _
         BrowsableAttribute(false)>  _
        Private Class ElvoTix_Logout_Expressions_TypedDataContext0
            Inherits CompiledDataContext
            
            ''' <summary>
            ''' Added to every variable index. It is set only through SetLocationsOffset, and stays
            ''' 0 when the constructor is told not to compute it.
            ''' </summary>
            Private locationsOffset As Integer
            
            ''' <summary>
            ''' Shared by all instances of this class only. Validate writes it and the constructors
            ''' read it, so construction relies on an earlier Validate call of this same type.
            ''' </summary>
            Private Shared expectedLocationsCount As Integer
            
            Public Sub New(ByVal locations As IList(Of LocationReference), ByVal activityContext As ActivityContext, ByVal computelocationsOffset As Boolean)
                MyBase.New(locations, activityContext)
                If computelocationsOffset Then
                    ' The offset is how many locations come before this type's own variables. With
                    ' an expected count of 0 it equals locations.Count.
                    Me.SetLocationsOffset((locations.Count - expectedLocationsCount))
                End If
            End Sub
            
            ''' <summary>
            ''' Applies the same offset rule to live locations. The InvokeExpression overload
            ''' without an activity context builds its contexts this way.
            ''' </summary>
            Public Sub New(ByVal locations As IList(Of Location), ByVal computelocationsOffset As Boolean)
                MyBase.New(locations)
                If computelocationsOffset Then
                    Me.SetLocationsOffset((locations.Count - expectedLocationsCount))
                End If
            End Sub
            
            ''' <summary>
            ''' Used only when building expression trees; it leaves the offset unset.
            ''' </summary>
            Public Sub New(ByVal locationReferences As IList(Of LocationReference))
                MyBase.New(locationReferences)
            End Sub
            
            ''' <summary>
            ''' A thin wrapper so the root can reach the base class's shared lookup through a nested
            ''' type.
            ''' </summary>
            Friend Shared Function GetDataContextActivitiesHelper(ByVal compiledRoot As Activity, ByVal forImplementation As Boolean) As Object
                Return CompiledDataContext.GetDataContextActivities(compiledRoot, forImplementation)
            End Function
            
            Friend Shared Function GetCompiledDataContextCacheHelper(ByVal dataContextActivities As Object, ByVal activityContext As ActivityContext, ByVal compiledRoot As Activity, ByVal forImplementation As Boolean, ByVal compiledDataContextCount As Integer) As CompiledDataContext()
                Return CompiledDataContext.GetCompiledDataContextCache(dataContextActivities, activityContext, compiledRoot, forImplementation, compiledDataContextCount)
            End Function
            
            ''' <summary>
            ''' Overridable so each derived level can store the same value in its own private field
            ''' and then pass it down.
            ''' </summary>
            Public Overridable Sub SetLocationsOffset(ByVal locationsOffsetValue As Integer)
                Me.locationsOffset = locationsOffsetValue
            End Sub
            
            ''' <summary>
            ''' Bottom of the Validate chain. Callers above it pass validateLocationCount false
            ''' along with their own offset, so here the count test is skipped and only the expected
            ''' count of 0 is recorded.
            ''' </summary>
            Public Shared Function Validate(ByVal locationReferences As IList(Of LocationReference), ByVal validateLocationCount As Boolean, ByVal offset As Integer) As Boolean
                If (validateLocationCount _
                            AndAlso (locationReferences.Count < 0)) Then
                    Return false
                End If
                expectedLocationsCount = 0
                Return true
            End Function
        End Class
        
        ''' <summary>
        ''' Read-only twin of TypedDataContext0 and the base of the chain used by every id except 3.
        ''' InvokeExpression uses this type for the one-time activities lookup.
        ''' </summary>
        <GeneratedCodeAttribute("UiPath.Workflow", "6.0.0.0"),  _
         EditorBrowsableAttribute(EditorBrowsableState.Never),  _
         BrowsableAttribute(false)>  _
        Private Class ElvoTix_Logout_Expressions_TypedDataContext0_ForReadOnly
            Inherits CompiledDataContext
            
            Private locationsOffset As Integer
            
            ''' <summary>
            ''' Separate from the writable chain's field of the same name, because each class
            ''' declares its own.
            ''' </summary>
            Private Shared expectedLocationsCount As Integer
            
            Public Sub New(ByVal locations As IList(Of LocationReference), ByVal activityContext As ActivityContext, ByVal computelocationsOffset As Boolean)
                MyBase.New(locations, activityContext)
                If computelocationsOffset Then
                    Me.SetLocationsOffset((locations.Count - expectedLocationsCount))
                End If
            End Sub
            
            Public Sub New(ByVal locations As IList(Of Location), ByVal computelocationsOffset As Boolean)
                MyBase.New(locations)
                If computelocationsOffset Then
                    Me.SetLocationsOffset((locations.Count - expectedLocationsCount))
                End If
            End Sub
            
            Public Sub New(ByVal locationReferences As IList(Of LocationReference))
                MyBase.New(locationReferences)
            End Sub
            
            Friend Shared Function GetDataContextActivitiesHelper(ByVal compiledRoot As Activity, ByVal forImplementation As Boolean) As Object
                Return CompiledDataContext.GetDataContextActivities(compiledRoot, forImplementation)
            End Function
            
            Friend Shared Function GetCompiledDataContextCacheHelper(ByVal dataContextActivities As Object, ByVal activityContext As ActivityContext, ByVal compiledRoot As Activity, ByVal forImplementation As Boolean, ByVal compiledDataContextCount As Integer) As CompiledDataContext()
                Return CompiledDataContext.GetCompiledDataContextCache(dataContextActivities, activityContext, compiledRoot, forImplementation, compiledDataContextCount)
            End Function
            
            Public Overridable Sub SetLocationsOffset(ByVal locationsOffsetValue As Integer)
                Me.locationsOffset = locationsOffsetValue
            End Sub
            
            Public Shared Function Validate(ByVal locationReferences As IList(Of LocationReference), ByVal validateLocationCount As Boolean, ByVal offset As Integer) As Boolean
                If (validateLocationCount _
                            AndAlso (locationReferences.Count < 0)) Then
                    Return false
                End If
                expectedLocationsCount = 0
                Return true
            End Function
        End Class
        
        ''' <summary>
        ''' Adds the in_Browser argument as the first of the two variables, at index 0 plus the
        ''' offset, with both read and write access.
        ''' </summary>
        <GeneratedCodeAttribute("UiPath.Workflow", "6.0.0.0"),  _
         EditorBrowsableAttribute(EditorBrowsableState.Never),  _
         BrowsableAttribute(false)>  _
        Private Class ElvoTix_Logout_Expressions_TypedDataContext1
            Inherits ElvoTix_Logout_Expressions.ElvoTix_Logout_Expressions_TypedDataContext0
            
            Private locationsOffset As Integer
            
            Private Shared expectedLocationsCount As Integer
            
            Public Sub New(ByVal locations As IList(Of LocationReference), ByVal activityContext As ActivityContext, ByVal computelocationsOffset As Boolean)
                ' False is passed down so the base does not work out an offset from its own,
                ' smaller expected count. The level built with true computes the offset, and
                ' SetLocationsOffset spreads it to every level.
                MyBase.New(locations, activityContext, false)
                If computelocationsOffset Then
                    Me.SetLocationsOffset((locations.Count - expectedLocationsCount))
                End If
            End Sub
            
            Public Sub New(ByVal locations As IList(Of Location), ByVal computelocationsOffset As Boolean)
                MyBase.New(locations, false)
                If computelocationsOffset Then
                    Me.SetLocationsOffset((locations.Count - expectedLocationsCount))
                End If
            End Sub
            
            Public Sub New(ByVal locationReferences As IList(Of LocationReference))
                MyBase.New(locationReferences)
            End Sub
            
            ''' <summary>
            ''' Reads and writes go through the base context by index. The getter uses CType to
            ''' UiElement, so a stored value of an unrelated type throws an InvalidCastException
            ''' when read.
            ''' </summary>
            Protected Property in_Browser() As UiPath.Core.UiElement
                Get
                    Return CType(Me.GetVariableValue((0 _
                                    + Me.locationsOffset)),UiPath.Core.UiElement)
                End Get
                Set
                    Me.SetVariableValue((0 _
                                    + Me.locationsOffset), value)
                End Set
            End Property
            
            ''' <summary>
            ''' Each level repeats the cache helper so the root can call it on whichever type it
            ''' needs. All of them reach the same base lookup.
            ''' </summary>
            Friend Shared Function GetCompiledDataContextCacheHelper(ByVal dataContextActivities As Object, ByVal activityContext As ActivityContext, ByVal compiledRoot As Activity, ByVal forImplementation As Boolean, ByVal compiledDataContextCount As Integer) As CompiledDataContext()
                Return CompiledDataContext.GetCompiledDataContextCache(dataContextActivities, activityContext, compiledRoot, forImplementation, compiledDataContextCount)
            End Function
            
            ''' <summary>
            ''' Stores the value at this level, then forwards it, so every level in the chain holds
            ''' the same offset.
            ''' </summary>
            Public Overrides Sub SetLocationsOffset(ByVal locationsOffsetValue As Integer)
                Me.locationsOffset = locationsOffsetValue
                MyBase.SetLocationsOffset(Me.locationsOffset)
            End Sub
            
            ''' <summary>
            ''' Checks that the location at offset plus 0 is named in_Browser and has type
            ''' UiElement. Called directly with validateLocationCount true, it needs at least one
            ''' location and checks the last one; with 3 references the offset is 2, so index 2 is
            ''' checked.
            ''' </summary>
            Public Shared Shadows Function Validate(ByVal locationReferences As IList(Of LocationReference), ByVal validateLocationCount As Boolean, ByVal offset As Integer) As Boolean
                If (validateLocationCount _
                            AndAlso (locationReferences.Count < 1)) Then
                    Return false
                End If
                If validateLocationCount Then
                    ' The passed offset is overwritten only when this level does the counting.
                    ' Otherwise the caller's offset is kept.
                    offset = (locationReferences.Count - 1)
                End If
                expectedLocationsCount = 1
                If ((locationReferences((offset + 0)).Name <> "in_Browser") _
                            OrElse (locationReferences((offset + 0)).Type IsNot GetType(UiPath.Core.UiElement))) Then
                    Return false
                End If
                ' Chains to the base with false so the offset found here is reused rather than
                ' recomputed.
                Return ElvoTix_Logout_Expressions_TypedDataContext0.Validate(locationReferences, false, offset)
            End Function
        End Class
        
        ''' <summary>
        ''' Read-only twin of TypedDataContext1; its in_Browser has a getter only.
        ''' </summary>
        <GeneratedCodeAttribute("UiPath.Workflow", "6.0.0.0"),  _
         EditorBrowsableAttribute(EditorBrowsableState.Never),  _
         BrowsableAttribute(false)>  _
        Private Class ElvoTix_Logout_Expressions_TypedDataContext1_ForReadOnly
            Inherits ElvoTix_Logout_Expressions.ElvoTix_Logout_Expressions_TypedDataContext0_ForReadOnly
            
            Private locationsOffset As Integer
            
            Private Shared expectedLocationsCount As Integer
            
            Public Sub New(ByVal locations As IList(Of LocationReference), ByVal activityContext As ActivityContext, ByVal computelocationsOffset As Boolean)
                MyBase.New(locations, activityContext, false)
                If computelocationsOffset Then
                    Me.SetLocationsOffset((locations.Count - expectedLocationsCount))
                End If
            End Sub
            
            Public Sub New(ByVal locations As IList(Of Location), ByVal computelocationsOffset As Boolean)
                MyBase.New(locations, false)
                If computelocationsOffset Then
                    Me.SetLocationsOffset((locations.Count - expectedLocationsCount))
                End If
            End Sub
            
            Public Sub New(ByVal locationReferences As IList(Of LocationReference))
                MyBase.New(locationReferences)
            End Sub
            
            ''' <summary>
            ''' Protected, so __Expr5GetTree has to find the getter through reflection with the
            ''' NonPublic and Instance flags.
            ''' </summary>
            Protected ReadOnly Property in_Browser() As UiPath.Core.UiElement
                Get
                    Return CType(Me.GetVariableValue((0 _
                                    + Me.locationsOffset)),UiPath.Core.UiElement)
                End Get
            End Property
            
            Friend Shared Function GetCompiledDataContextCacheHelper(ByVal dataContextActivities As Object, ByVal activityContext As ActivityContext, ByVal compiledRoot As Activity, ByVal forImplementation As Boolean, ByVal compiledDataContextCount As Integer) As CompiledDataContext()
                Return CompiledDataContext.GetCompiledDataContextCache(dataContextActivities, activityContext, compiledRoot, forImplementation, compiledDataContextCount)
            End Function
            
            Public Overrides Sub SetLocationsOffset(ByVal locationsOffsetValue As Integer)
                Me.locationsOffset = locationsOffsetValue
                MyBase.SetLocationsOffset(Me.locationsOffset)
            End Sub
            
            Public Shared Shadows Function Validate(ByVal locationReferences As IList(Of LocationReference), ByVal validateLocationCount As Boolean, ByVal offset As Integer) As Boolean
                If (validateLocationCount _
                            AndAlso (locationReferences.Count < 1)) Then
                    Return false
                End If
                If validateLocationCount Then
                    offset = (locationReferences.Count - 1)
                End If
                expectedLocationsCount = 1
                If ((locationReferences((offset + 0)).Name <> "in_Browser") _
                            OrElse (locationReferences((offset + 0)).Type IsNot GetType(UiPath.Core.UiElement))) Then
                    Return false
                End If
                Return ElvoTix_Logout_Expressions_TypedDataContext0_ForReadOnly.Validate(locationReferences, false, offset)
            End Function
        End Class
        
        ''' <summary>
        ''' Top of the writable chain. It adds ____currentDirectory____ at index 1 plus the offset,
        ''' and the get and set pair for id 3, which targets Environment.CurrentDirectory rather
        ''' than any workflow variable.
        ''' </summary>
        <GeneratedCodeAttribute("UiPath.Workflow", "6.0.0.0"),  _
         EditorBrowsableAttribute(EditorBrowsableState.Never),  _
         BrowsableAttribute(false)>  _
        Private Class ElvoTix_Logout_Expressions_TypedDataContext2
            Inherits ElvoTix_Logout_Expressions.ElvoTix_Logout_Expressions_TypedDataContext1
            
            Private locationsOffset As Integer
            
            Private Shared expectedLocationsCount As Integer
            
            Public Sub New(ByVal locations As IList(Of LocationReference), ByVal activityContext As ActivityContext, ByVal computelocationsOffset As Boolean)
                MyBase.New(locations, activityContext, false)
                If computelocationsOffset Then
                    Me.SetLocationsOffset((locations.Count - expectedLocationsCount))
                End If
            End Sub
            
            Public Sub New(ByVal locations As IList(Of Location), ByVal computelocationsOffset As Boolean)
                MyBase.New(locations, false)
                If computelocationsOffset Then
                    Me.SetLocationsOffset((locations.Count - expectedLocationsCount))
                End If
            End Sub
            
            Public Sub New(ByVal locationReferences As IList(Of LocationReference))
                MyBase.New(locationReferences)
            End Sub
            
            ''' <summary>
            ''' The second variable, one slot after in_Browser. With an offset of 4 it lives at
            ''' index 5.
            ''' </summary>
            Protected Property ____currentDirectory____() As String
                Get
                    Return CType(Me.GetVariableValue((1 _
                                    + Me.locationsOffset)),String)
                End Get
                Set
                    Me.SetVariableValue((1 _
                                    + Me.locationsOffset), value)
                End Set
            End Property
            
            Friend Shared Function GetCompiledDataContextCacheHelper(ByVal dataContextActivities As Object, ByVal activityContext As ActivityContext, ByVal compiledRoot As Activity, ByVal forImplementation As Boolean, ByVal compiledDataContextCount As Integer) As CompiledDataContext()
                Return CompiledDataContext.GetCompiledDataContextCache(dataContextActivities, activityContext, compiledRoot, forImplementation, compiledDataContextCount)
            End Function
            
            Public Overrides Sub SetLocationsOffset(ByVal locationsOffsetValue As Integer)
                Me.locationsOffset = locationsOffsetValue
                MyBase.SetLocationsOffset(Me.locationsOffset)
            End Sub
            
            Friend Function __Expr3GetTree() As Expression
                ' The tree reads the static property through its getter method, so no instance and
                ' no locations are involved.
                Dim lambda As Expression(Of Func(Of String)) = Expression.Lambda(Of Func(Of String))(Expression.[Property](Nothing, GetType(Environment).GetMethod("get_CurrentDirectory")))
                Return Me.RewriteExpressionTree(lambda)
            End Function
            
            <DebuggerHiddenAttribute()>  _
            Public Function __Expr3Get() As String
                Return Environment.CurrentDirectory
            End Function
            
            Public Function ValueType___Expr3Get() As String
                ' Called before the read so the base context has loaded its value-type values
                ' first. Every ValueType wrapper in both chains follows this same order.
                Me.GetValueTypeValues()
                Return Me.__Expr3Get()
            End Function
            
            <DebuggerHiddenAttribute()>  _
            Public Sub __Expr3Set(ByVal value As String)
                ' Assigns the process-wide working directory, so the change is seen everywhere in
                ' the process, not just in this workflow.
                Environment.CurrentDirectory = value
            End Sub
            
            ''' <summary>
            ''' The order is load, write, store back, so the context's value-type values are saved
            ''' after the setter runs.
            ''' </summary>
            Public Sub ValueType___Expr3Set(ByVal value As String)
                Me.GetValueTypeValues()
                Me.__Expr3Set(value)
                Me.SetValueTypeValues()
            End Sub
            
            ''' <summary>
            ''' Needs at least two references and checks the last two. With 4 references the offset
            ''' is 2: index 3 must be ____currentDirectory____ of type String, and the base then
            ''' checks index 2 for in_Browser.
            ''' </summary>
            Public Shared Shadows Function Validate(ByVal locationReferences As IList(Of LocationReference), ByVal validateLocationCount As Boolean, ByVal offset As Integer) As Boolean
                If (validateLocationCount _
                            AndAlso (locationReferences.Count < 2)) Then
                    Return false
                End If
                If validateLocationCount Then
                    offset = (locationReferences.Count - 2)
                End If
                ' Recorded before the name check, so even a failed validation leaves the count at
                ' 2.
                expectedLocationsCount = 2
                If ((locationReferences((offset + 1)).Name <> "____currentDirectory____") _
                            OrElse (locationReferences((offset + 1)).Type IsNot GetType(String))) Then
                    Return false
                End If
                Return ElvoTix_Logout_Expressions_TypedDataContext1.Validate(locationReferences, false, offset)
            End Function
        End Class
        
        ''' <summary>
        ''' Read-only top of the chain, serving ids 0, 1, 2 and 4 to 7. Each id has a tree builder,
        ''' a plain getter, and a ValueType wrapper that InvokeExpression calls.
        ''' </summary>
        <GeneratedCodeAttribute("UiPath.Workflow", "6.0.0.0"),  _
         EditorBrowsableAttribute(EditorBrowsableState.Never),  _
         BrowsableAttribute(false)>  _
        Private Class ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly
            Inherits ElvoTix_Logout_Expressions.ElvoTix_Logout_Expressions_TypedDataContext1_ForReadOnly
            
            Private locationsOffset As Integer
            
            Private Shared expectedLocationsCount As Integer
            
            Public Sub New(ByVal locations As IList(Of LocationReference), ByVal activityContext As ActivityContext, ByVal computelocationsOffset As Boolean)
                ' False is passed down so only this top level computes the offset, using the count
                ' of 2 recorded by its own Validate. SetLocationsOffset then spreads that offset
                ' to every level below.
                MyBase.New(locations, activityContext, false)
                If computelocationsOffset Then
                    Me.SetLocationsOffset((locations.Count - expectedLocationsCount))
                End If
            End Sub
            
            Public Sub New(ByVal locations As IList(Of Location), ByVal computelocationsOffset As Boolean)
                MyBase.New(locations, false)
                If computelocationsOffset Then
                    Me.SetLocationsOffset((locations.Count - expectedLocationsCount))
                End If
            End Sub
            
            Public Sub New(ByVal locationReferences As IList(Of LocationReference))
                MyBase.New(locationReferences)
            End Sub
            
            ''' <summary>
            ''' Getter only; no expression in this type writes the variable.
            ''' </summary>
            Protected ReadOnly Property ____currentDirectory____() As String
                Get
                    Return CType(Me.GetVariableValue((1 _
                                    + Me.locationsOffset)),String)
                End Get
            End Property
            
            Friend Shared Function GetCompiledDataContextCacheHelper(ByVal dataContextActivities As Object, ByVal activityContext As ActivityContext, ByVal compiledRoot As Activity, ByVal forImplementation As Boolean, ByVal compiledDataContextCount As Integer) As CompiledDataContext()
                Return CompiledDataContext.GetCompiledDataContextCache(dataContextActivities, activityContext, compiledRoot, forImplementation, compiledDataContextCount)
            End Function
            
            Public Overrides Sub SetLocationsOffset(ByVal locationsOffsetValue As Integer)
                Me.locationsOffset = locationsOffsetValue
                MyBase.SetLocationsOffset(Me.locationsOffset)
            End Sub
            
            Friend Function __Expr0GetTree() As Expression
                ' The flag's value is captured as a constant when the tree is built, so the tree
                ' does not follow any later change to it.
                Dim lambda As Expression(Of Func(Of Boolean)) = Expression.Lambda(Of Func(Of Boolean))(Expression.Constant(__TalbeBex.ElvoTix_Logout__.CompilationFlags.EnableCurrentDirectoryWrapper, GetType(Boolean)))
                Return Me.RewriteExpressionTree(lambda)
            End Function
            
            <DebuggerHiddenAttribute()>  _
            Public Function __Expr0Get() As Boolean
                Return __TalbeBex.ElvoTix_Logout__.CompilationFlags.EnableCurrentDirectoryWrapper
            End Function
            
            Public Function ValueType___Expr0Get() As Boolean
                Me.GetValueTypeValues()
                Return Me.__Expr0Get()
            End Function
            
            Friend Function __Expr1GetTree() As Expression
                ' The same tree as id 3's getter. The read-only type needs only the read side.
                Dim lambda As Expression(Of Func(Of String)) = Expression.Lambda(Of Func(Of String))(Expression.[Property](Nothing, GetType(Environment).GetMethod("get_CurrentDirectory")))
                Return Me.RewriteExpressionTree(lambda)
            End Function
            
            <DebuggerHiddenAttribute()>  _
            Public Function __Expr1Get() As String
                Return Environment.CurrentDirectory
            End Function
            
            Public Function ValueType___Expr1Get() As String
                Me.GetValueTypeValues()
                Return Me.__Expr1Get()
            End Function
            
            Friend Function __Expr2GetTree() As Expression
                ' Mirrors __Expr2Get as a tree: Type.GetType, Assembly, Location, a new FileInfo,
                ' Directory, FullName, then Path.Combine with the relative path after its
                ' separators are replaced. Each member is found by reflection with broad binding
                ' flags, so public and non-public members both match.
                Dim lambda As Expression(Of Func(Of String)) = Expression.Lambda(Of Func(Of String))(Expression.Call(Nothing, GetType(Path).GetMethod("Combine", System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Static, Nothing, New Type() {GetType(String), GetType(String)}, Nothing), New Expression() {Expression.[Property](Expression.[Property](Expression.[New](GetType(FileInfo).GetConstructor(System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Public, Nothing, New Type() {GetType(String)}, Nothing), New Expression() {Expression.[Property](Expression.[Property](Expression.Call(Nothing, GetType(Type).GetMethod("GetType", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Static Or System.Reflection.BindingFlags.Public, Nothing, New Type() {GetType(String)}, Nothing), New Expression() {Expression.Constant("TalbeBex.ElvoTix_Logout, ElvoTix.ActivitiesV2")}), GetType(Type).GetMethod("get_Assembly")), GetType(System.Reflection.[Assembly]).GetMethod("get_Location", System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance))}), GetType(FileInfo).GetMethod("get_Directory")), GetType(System.IO.FileSystemInfo).GetMethod("get_FullName", System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance)), Expression.Call(Expression.Constant("..\..\content"),  _
                                GetType(String).GetMethod("Replace", System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance, Nothing, New Type() {GetType(Char), GetType(Char)}, Nothing), New Expression() {Expression.Constant(System.Convert.ToChar(CType(92,Integer))), Expression.Field(Nothing, GetType(Path).GetField("DirectorySeparatorChar", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Static Or System.Reflection.BindingFlags.Public))})}))
                Return Me.RewriteExpressionTree(lambda)
            End Function
            
            <DebuggerHiddenAttribute()>  _
            Public Function __Expr2Get() As String
                ' Joins the folder of the assembly that holds the named type with a relative path
                ' two levels up. First, every character the expression text writes as "\"C is
                ' swapped for the platform separator. Path.Combine does not resolve the dots: an
                ' assembly at /app/lib/a.dll gives /app/lib/../../content where the separator is a
                ' slash. If Type.GetType cannot resolve the name, it returns Nothing and the next
                ' member access throws.
                Return Path.Combine(CType(New FileInfo(System.Type.GetType("TalbeBex.ElvoTix_Logout, ElvoTix.ActivitiesV2").Assembly.Location).Directory,System.IO.FileSystemInfo).FullName, "..\..\content".Replace(System.Convert.ToChar(CType(92,Integer)), Path.DirectorySeparatorChar))
            End Function
            
            Public Function ValueType___Expr2Get() As String
                Me.GetValueTypeValues()
                Return Me.__Expr2Get()
            End Function
            
            Friend Function __Expr4GetTree() As Expression
                ' Convert turns the string into an Object so the lambda matches the Object type
                ' the caller asked for in CanExecuteExpression.
                Dim lambda As Expression(Of Func(Of Object)) = Expression.Lambda(Of Func(Of Object))(Expression.Convert(Expression.Constant("Enter 'ElvoTix_Logout'"), GetType(Object)))
                Return Me.RewriteExpressionTree(lambda)
            End Function
            
            <DebuggerHiddenAttribute()>  _
            Public Function __Expr4Get() As Object
                Return "Enter 'ElvoTix_Logout'"
            End Function
            
            Public Function ValueType___Expr4Get() As Object
                Me.GetValueTypeValues()
                Return Me.__Expr4Get()
            End Function
            
            Friend Function __Expr5GetTree() As Expression
                ' The tree is bound to this instance through a constant, so it reads in_Browser
                ' from this context at its offset. The getter is looked up on the base class that
                ' declares the property.
                Dim lambda As Expression(Of Func(Of UiPath.Core.UiElement)) = Expression.Lambda(Of Func(Of UiPath.Core.UiElement))(Expression.[Property](Expression.Constant(Me, GetType(ElvoTix_Logout_Expressions.ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly)), GetType(ElvoTix_Logout_Expressions.ElvoTix_Logout_Expressions_TypedDataContext1_ForReadOnly).GetMethod("get_in_Browser", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance)))
                Return Me.RewriteExpressionTree(lambda)
            End Function
            
            <DebuggerHiddenAttribute()>  _
            Public Function __Expr5Get() As UiPath.Core.UiElement
                ' Reads through the inherited read-only property at index 0 plus the offset.
                Return Me.in_Browser
            End Function
            
            Public Function ValueType___Expr5Get() As UiPath.Core.UiElement
                Me.GetValueTypeValues()
                Return Me.__Expr5Get()
            End Function
            
            Friend Function __Expr6GetTree() As Expression
                Dim lambda As Expression(Of Func(Of Object)) = Expression.Lambda(Of Func(Of Object))(Expression.Convert(Expression.Constant("Exit 'ElvoTix_Logout'"), GetType(Object)))
                Return Me.RewriteExpressionTree(lambda)
            End Function
            
            <DebuggerHiddenAttribute()>  _
            Public Function __Expr6Get() As Object
                Return "Exit 'ElvoTix_Logout'"
            End Function
            
            Public Function ValueType___Expr6Get() As Object
                Me.GetValueTypeValues()
                Return Me.__Expr6Get()
            End Function
            
            Friend Function __Expr7GetTree() As Expression
                ' Follows the same pattern as id 5, but the getter is looked up on this class,
                ' where ____currentDirectory____ is declared. The reflection name is get_ followed
                ' directly by the property name, which itself starts with underscores.
                Dim lambda As Expression(Of Func(Of String)) = Expression.Lambda(Of Func(Of String))(Expression.[Property](Expression.Constant(Me, GetType(ElvoTix_Logout_Expressions.ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly)), GetType(ElvoTix_Logout_Expressions.ElvoTix_Logout_Expressions_TypedDataContext2_ForReadOnly).GetMethod("get_____currentDirectory____", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance)))
                Return Me.RewriteExpressionTree(lambda)
            End Function
            
            <DebuggerHiddenAttribute()>  _
            Public Function __Expr7Get() As String
                ' Reads the workflow variable, not the process directory.
                Return Me.____currentDirectory____
            End Function
            
            Public Function ValueType___Expr7Get() As String
                Me.GetValueTypeValues()
                Return Me.__Expr7Get()
            End Function
            
            ''' <summary>
            ''' Makes the same checks as the writable twin, but the chain ends in the read-only
            ''' types. This is the Validate called for every id except 3, and it records this
            ''' class's own expected count.
            ''' </summary>
            Public Shared Shadows Function Validate(ByVal locationReferences As IList(Of LocationReference), ByVal validateLocationCount As Boolean, ByVal offset As Integer) As Boolean
                If (validateLocationCount _
                            AndAlso (locationReferences.Count < 2)) Then
                    Return false
                End If
                If validateLocationCount Then
                    ' With 2 references the offset is 0, so index 1 must be
                    ' ____currentDirectory____ and index 0 in_Browser.
                    offset = (locationReferences.Count - 2)
                End If
                expectedLocationsCount = 2
                If ((locationReferences((offset + 1)).Name <> "____currentDirectory____") _
                            OrElse (locationReferences((offset + 1)).Type IsNot GetType(String))) Then
                    Return false
                End If
                Return ElvoTix_Logout_Expressions_TypedDataContext1_ForReadOnly.Validate(locationReferences, false, offset)
            End Function
        End Class
    End Class
End Namespace
