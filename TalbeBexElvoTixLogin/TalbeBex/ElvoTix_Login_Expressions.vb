Option Strict Off
Option Explicit On
Option Infer Off

Imports System.Activities
Imports System.Activities.Expressions
Imports System.Activities.Statements
Imports System.Activities.Validation
Imports System.Activities.XamlIntegration
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.IO
Imports System.Linq.Expressions
Imports System.Runtime.CompilerServices
Imports System.Security
Imports UiPath.Core.Activities
Imports UiPath.Core
Imports UiPath.Testing.Activities
Imports __TalbeBex.ElvoTix_Login__.CompilationFlags

Namespace TalbeBex
    ''' <summary>
    ''' This is the compiled expression root for the login step. CanExecuteExpression maps each
    ''' expression text, type and scope to an id from 0 to 13. Both InvokeExpression overloads and
    ''' GetExpressionTreeForExpression then dispatch on that id. All four must agree: moving an id
    ''' or its context type in one needs the same change in the others.
    ''' </summary>
    Public Class ElvoTix_Login_Expressions
        Implements ICompiledExpressionRoot
        
        ''' <summary>
        ''' The compiled root activity, fixed at construction. Every cache lookup and every writable
        ''' Location built in InvokeExpression passes it as compiledRoot, and the one-time
        ''' data-context lookup reads it as well. All expressions of one instance therefore resolve
        ''' against the same root.
        ''' </summary>
        Private rootActivity As Activity
        
        ''' <summary>
        ''' Typed Object because this class never looks inside it; it is only handed back to
        ''' GetCompiledDataContextCacheHelper. It stays Nothing until the first call of the overload
        ''' that receives an ActivityContext. The overload that takes plain Location lists neither
        ''' reads nor sets it.
        ''' </summary>
        Private dataContextActivities As Object
        
        ''' <summary>
        ''' This is never reassigned, so every data-context lookup and cache request below passes
        ''' True.
        ''' </summary>
        Private forImplementation As Boolean = true
        
        ''' <summary>
        ''' Construction only stores the root. The data-context lookup that depends on it waits for
        ''' the first InvokeExpression call, so creating this object does no work in
        ''' CompiledDataContext.
        ''' </summary>
        Public Sub New(ByVal rootActivity As Activity)
            MyBase.New
            If (rootActivity Is Nothing) Then
                ' A root activity is required, and a missing one fails here instead of at the
                ' first expression.
                Throw New ArgumentNullException("rootActivity")
            End If
            ' This is the only assignment to rootActivity, so the reference seen by every later
            ' call is the one passed here.
            Me.rootActivity = rootActivity
        End Sub
        
        ''' <summary>
        ''' EditorBrowsable Never and Browsable False hide the member from code completion and
        ''' property grids. They do not change what happens when the member is called at run time.
        ''' The same attributes sit on every interface member and every nested class below.
        ''' </summary>
        <GeneratedCodeAttribute("UiPath.Workflow", "6.0.0.0"),  _
         EditorBrowsableAttribute(EditorBrowsableState.Never),  _
         BrowsableAttribute(false)>  _
        Public Function GetLanguage() As String Implements ICompiledExpressionRoot.GetLanguage
            ' "VB" tells the host that the expression texts are VB. The texts matched in
            ' CanExecuteExpression use VB syntax, including doubled quotes and Char literals.
            Return "VB"
        End Function
        
        ''' <summary>
        ''' Each id has its own If block, and the blocks are tested one after another. A block asks
        ''' for the cache array of the current scope and fills its slot if that slot is still empty.
        ''' It then casts the slot. Value ids 0, 1, 2, 4, 8, 9, 10, 11 and 12 return the result of a
        ''' ValueType getter wrapper. Reference ids 3, 5, 6, 7 and 13 return a Location wired to a
        ''' getter and setter pair.
        ''' </summary>
        <GeneratedCodeAttribute("UiPath.Workflow", "6.0.0.0"),  _
         EditorBrowsableAttribute(EditorBrowsableState.Never),  _
         BrowsableAttribute(false)>  _
        Public Function InvokeExpression(ByVal expressionId As Integer, ByVal locations As IList(Of LocationReference), ByVal activityContext As ActivityContext) As Object Implements ICompiledExpressionRoot.InvokeExpression
            ' This is resolved on the first call and kept for the life of this object. It depends
            ' only on rootActivity and forImplementation, and neither changes after construction.
            If (Me.dataContextActivities Is Nothing) Then
                ' The helper is reached through TypedDataContext0_ForReadOnly. Both level-0
                ' classes forward the same two arguments to
                ' CompiledDataContext.GetDataContextActivities, so naming the read-only class here
                ' does not change the result.
                Me.dataContextActivities = ElvoTix_Login_Expressions_TypedDataContext0_ForReadOnly.GetDataContextActivitiesHelper(Me.rootActivity, Me.forImplementation)
            End If
            ' Id 0 reads the EnableCurrentDirectoryWrapper flag as a Boolean value. It uses slot
            ' 0, which ids 1, 2, 4, 10, 11 and 12 share. Whichever of these ids runs first in a
            ' scope creates the TypedDataContext2_ForReadOnly that the others then reuse.
            If (expressionId = 0) Then
                ' The 4 is the number of cache slots. Slot 0 holds a
                ' TypedDataContext2_ForReadOnly, slot 1 a TypedDataContext2, slot 2 a
                ' TypedDataContext4 and slot 3 a TypedDataContext4_ForReadOnly. A new context type
                ' needs its own slot and a larger count, because the CType below throws
                ' InvalidCastException when a slot holds a different type.
                Dim dataContexts As CompiledDataContext() = ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly.GetCompiledDataContextCacheHelper(Me.dataContextActivities, activityContext, Me.rootActivity, Me.forImplementation, 4)
                If (dataContexts(0)  _
                            Is Nothing) Then
                    ' The context is built once and then reused by every later call that receives
                    ' the same cache array and slot. Its offset is therefore fixed from the
                    ' locations passed on the first call.
                    dataContexts(0) = New ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly(locations, activityContext, true)
                End If
                Dim dataContext As ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly = CType(dataContexts(0),ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly)
                ' The Boolean is returned boxed in an Object, the return type of the interface
                ' method. The expression body runs again on every call; only the context object
                ' stays in the slot.
                Return dataContext.ValueType___Expr0Get
            End If
            ' Id 1 reads System.Environment.CurrentDirectory as a value. The expression uses no
            ' workflow variable, yet it still runs on the slot-0 context, because
            ' CanExecuteExpression accepted it only after TypedDataContext2_ForReadOnly.Validate
            ' passed.
            If (expressionId = 1) Then
                ' Every GetCompiledDataContextCacheHelper in this file forwards the same five
                ' arguments to CompiledDataContext.GetCompiledDataContextCache. The class named
                ' before the call only shows which context type the block expects in its slot.
                ' Passing 4 in every block keeps them all asking for an array of the same length.
                Dim dataContexts As CompiledDataContext() = ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly.GetCompiledDataContextCacheHelper(Me.dataContextActivities, activityContext, Me.rootActivity, Me.forImplementation, 4)
                If (dataContexts(0)  _
                            Is Nothing) Then
                    dataContexts(0) = New ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly(locations, activityContext, true)
                End If
                Dim dataContext As ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly = CType(dataContexts(0),ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly)
                Return dataContext.ValueType___Expr1Get
            End If
            ' Id 2 computes the content folder path. Nothing in InvokeExpression catches
            ' exceptions, so an exception from __Expr2Get, such as the NullReferenceException for
            ' a type that cannot be resolved, reaches the caller unchanged.
            If (expressionId = 2) Then
                Dim dataContexts As CompiledDataContext() = ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly.GetCompiledDataContextCacheHelper(Me.dataContextActivities, activityContext, Me.rootActivity, Me.forImplementation, 4)
                If (dataContexts(0)  _
                            Is Nothing) Then
                    dataContexts(0) = New ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly(locations, activityContext, true)
                End If
                Dim dataContext As ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly = CType(dataContexts(0),ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly)
                ' The path is built anew from the assembly location on each call. Moving the
                ' assembly between two calls in the same scope therefore changes the result.
                Return dataContext.ValueType___Expr2Get
            End If
            ' Id 3 is the write side of System.Environment.CurrentDirectory. It needs the writable
            ' TypedDataContext2 in slot 1, because a Location needs a setter and the ForReadOnly
            ' types have none.
            If (expressionId = 3) Then
                ' Slot 1 is shared by ids 3, 5 and 13, so one writable level-2 context per scope
                ' serves all three.
                Dim dataContexts As CompiledDataContext() = ElvoTix_Login_Expressions_TypedDataContext2.GetCompiledDataContextCacheHelper(Me.dataContextActivities, activityContext, Me.rootActivity, Me.forImplementation, 4)
                If (dataContexts(1)  _
                            Is Nothing) Then
                    dataContexts(1) = New ElvoTix_Login_Expressions_TypedDataContext2(locations, activityContext, true)
                End If
                Dim dataContext As ElvoTix_Login_Expressions_TypedDataContext2 = CType(dataContexts(1),ElvoTix_Login_Expressions_TypedDataContext2)
                ' Reference expressions return a Location built from the getter and setter pair
                ' instead of a value. The activity assigns through that Location, which here sets
                ' the process working directory.
                Return dataContext.GetLocation(Of String)(AddressOf dataContext.ValueType___Expr3Get, AddressOf dataContext.ValueType___Expr3Set, expressionId, Me.rootActivity, activityContext)
            End If
            ' Id 4 returns the entry log message typed Object. It runs on the same slot-0 context
            ' as the other read-only ids of level 2.
            If (expressionId = 4) Then
                Dim dataContexts As CompiledDataContext() = ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly.GetCompiledDataContextCacheHelper(Me.dataContextActivities, activityContext, Me.rootActivity, Me.forImplementation, 4)
                If (dataContexts(0)  _
                            Is Nothing) Then
                    dataContexts(0) = New ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly(locations, activityContext, true)
                End If
                Dim dataContext As ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly = CType(dataContexts(0),ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly)
                Return dataContext.ValueType___Expr4Get
            End If
            ' Id 5 hands out out_Browser for writing. Like id 3 it relies on slot 1 and the
            ' writable TypedDataContext2, whose inherited out_Browser property sits at offset plus
            ' 0.
            If (expressionId = 5) Then
                Dim dataContexts As CompiledDataContext() = ElvoTix_Login_Expressions_TypedDataContext2.GetCompiledDataContextCacheHelper(Me.dataContextActivities, activityContext, Me.rootActivity, Me.forImplementation, 4)
                If (dataContexts(1)  _
                            Is Nothing) Then
                    dataContexts(1) = New ElvoTix_Login_Expressions_TypedDataContext2(locations, activityContext, true)
                End If
                Dim dataContext As ElvoTix_Login_Expressions_TypedDataContext2 = CType(dataContexts(1),ElvoTix_Login_Expressions_TypedDataContext2)
                ' An activity writes the browser element into out_Browser through this Location.
                ' It reaches the variable in slot 0 of the writable chain.
                Return dataContext.GetLocation(Of UiPath.Core.UiElement)(AddressOf dataContext.ValueType___Expr5Get, AddressOf dataContext.ValueType___Expr5Set, expressionId, Me.rootActivity, activityContext)
            End If
            ' Ids 6 and 7 are the only ids that need level 4 of the writable chain, because
            ' Username and Password are declared there. Their context lives in slot 2.
            If (expressionId = 6) Then
                ' The context created below takes its offset from the Shared
                ' expectedLocationsCount of TypedDataContext4. TypedDataContext4.Validate sets
                ' that count to 5 whenever CanExecuteExpression tries id 6 or 7. Example: 5
                ' locations give offset 0, so Username is index 3 and Password is index 4.
                Dim dataContexts As CompiledDataContext() = ElvoTix_Login_Expressions_TypedDataContext4.GetCompiledDataContextCacheHelper(Me.dataContextActivities, activityContext, Me.rootActivity, Me.forImplementation, 4)
                If (dataContexts(2)  _
                            Is Nothing) Then
                    dataContexts(2) = New ElvoTix_Login_Expressions_TypedDataContext4(locations, activityContext, true)
                End If
                Dim dataContext As ElvoTix_Login_Expressions_TypedDataContext4 = CType(dataContexts(2),ElvoTix_Login_Expressions_TypedDataContext4)
                ' Username is handed out as a writable Location from slot 2 of the cache, the same
                ' context that id 7 uses for Password.
                Return dataContext.GetLocation(Of String)(AddressOf dataContext.ValueType___Expr6Get, AddressOf dataContext.ValueType___Expr6Set, expressionId, Me.rootActivity, activityContext)
            End If
            ' Id 7 exposes Password for writing. It uses the SecureString type that
            ' CanExecuteExpression required for this id.
            If (expressionId = 7) Then
                Dim dataContexts As CompiledDataContext() = ElvoTix_Login_Expressions_TypedDataContext4.GetCompiledDataContextCacheHelper(Me.dataContextActivities, activityContext, Me.rootActivity, Me.forImplementation, 4)
                If (dataContexts(2)  _
                            Is Nothing) Then
                    dataContexts(2) = New ElvoTix_Login_Expressions_TypedDataContext4(locations, activityContext, true)
                End If
                Dim dataContext As ElvoTix_Login_Expressions_TypedDataContext4 = CType(dataContexts(2),ElvoTix_Login_Expressions_TypedDataContext4)
                ' Password travels as a Location typed SecureString and shares the cached context
                ' of id 6.
                Return dataContext.GetLocation(Of System.Security.SecureString)(AddressOf dataContext.ValueType___Expr7Get, AddressOf dataContext.ValueType___Expr7Set, expressionId, Me.rootActivity, activityContext)
            End If
            ' Id 8 reads Username as a value. It uses slot 3 and the read-only level-4 context, so
            ' no setter is involved.
            If (expressionId = 8) Then
                Dim dataContexts As CompiledDataContext() = ElvoTix_Login_Expressions_TypedDataContext4_ForReadOnly.GetCompiledDataContextCacheHelper(Me.dataContextActivities, activityContext, Me.rootActivity, Me.forImplementation, 4)
                If (dataContexts(3)  _
                            Is Nothing) Then
                    dataContexts(3) = New ElvoTix_Login_Expressions_TypedDataContext4_ForReadOnly(locations, activityContext, true)
                End If
                Dim dataContext As ElvoTix_Login_Expressions_TypedDataContext4_ForReadOnly = CType(dataContexts(3),ElvoTix_Login_Expressions_TypedDataContext4_ForReadOnly)
                ' Read-only value expressions return the value itself, taken from the
                ' TypedDataContext4_ForReadOnly in slot 3.
                Return dataContext.ValueType___Expr8Get
            End If
            ' Id 9 returns the SecureString object held in the Password variable, boxed as Object.
            ' It reads through the ForReadOnly context in slot 3, which it shares with id 8.
            If (expressionId = 9) Then
                Dim dataContexts As CompiledDataContext() = ElvoTix_Login_Expressions_TypedDataContext4_ForReadOnly.GetCompiledDataContextCacheHelper(Me.dataContextActivities, activityContext, Me.rootActivity, Me.forImplementation, 4)
                If (dataContexts(3)  _
                            Is Nothing) Then
                    dataContexts(3) = New ElvoTix_Login_Expressions_TypedDataContext4_ForReadOnly(locations, activityContext, true)
                End If
                Dim dataContext As ElvoTix_Login_Expressions_TypedDataContext4_ForReadOnly = CType(dataContexts(3),ElvoTix_Login_Expressions_TypedDataContext4_ForReadOnly)
                Return dataContext.ValueType___Expr9Get
            End If
            ' Id 10 returns the exit log message, the counterpart of id 4, from the same slot-0
            ' context.
            If (expressionId = 10) Then
                Dim dataContexts As CompiledDataContext() = ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly.GetCompiledDataContextCacheHelper(Me.dataContextActivities, activityContext, Me.rootActivity, Me.forImplementation, 4)
                If (dataContexts(0)  _
                            Is Nothing) Then
                    dataContexts(0) = New ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly(locations, activityContext, true)
                End If
                Dim dataContext As ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly = CType(dataContexts(0),ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly)
                Return dataContext.ValueType___Expr10Get
            End If
            ' Id 11 evaluates the same flag expression as id 0 and returns the same constant True
            ' from the same slot.
            If (expressionId = 11) Then
                Dim dataContexts As CompiledDataContext() = ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly.GetCompiledDataContextCacheHelper(Me.dataContextActivities, activityContext, Me.rootActivity, Me.forImplementation, 4)
                If (dataContexts(0)  _
                            Is Nothing) Then
                    dataContexts(0) = New ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly(locations, activityContext, true)
                End If
                Dim dataContext As ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly = CType(dataContexts(0),ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly)
                Return dataContext.ValueType___Expr11Get
            End If
            ' Id 12 reads the ____currentDirectory____ workflow variable at offset plus 1 of the
            ' slot-0 context. Unlike ids 1 and 3 it does not touch the process working directory.
            ' It returns whatever is stored in that variable.
            If (expressionId = 12) Then
                Dim dataContexts As CompiledDataContext() = ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly.GetCompiledDataContextCacheHelper(Me.dataContextActivities, activityContext, Me.rootActivity, Me.forImplementation, 4)
                If (dataContexts(0)  _
                            Is Nothing) Then
                    dataContexts(0) = New ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly(locations, activityContext, true)
                End If
                Dim dataContext As ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly = CType(dataContexts(0),ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly)
                Return dataContext.ValueType___Expr12Get
            End If
            ' Id 13 builds the same kind of Location as id 3. It uses the same slot 1 and the same
            ' String type, and its getter and setter both act on Environment.CurrentDirectory.
            If (expressionId = 13) Then
                Dim dataContexts As CompiledDataContext() = ElvoTix_Login_Expressions_TypedDataContext2.GetCompiledDataContextCacheHelper(Me.dataContextActivities, activityContext, Me.rootActivity, Me.forImplementation, 4)
                If (dataContexts(1)  _
                            Is Nothing) Then
                    dataContexts(1) = New ElvoTix_Login_Expressions_TypedDataContext2(locations, activityContext, true)
                End If
                Dim dataContext As ElvoTix_Login_Expressions_TypedDataContext2 = CType(dataContexts(1),ElvoTix_Login_Expressions_TypedDataContext2)
                Return dataContext.GetLocation(Of String)(AddressOf dataContext.ValueType___Expr13Get, AddressOf dataContext.ValueType___Expr13Set, expressionId, Me.rootActivity, activityContext)
            End If
            ' An id outside 0 to 13 returns Nothing instead of throwing.
            Return Nothing
        End Function
        
        ''' <summary>
        ''' This overload has no ActivityContext, so it caches nothing. Each call builds a new
        ''' context straight from the Location list, with offset computing turned on. It reads or
        ''' wraps one expression and then drops the context. The id-to-type mapping matches the
        ''' other overload, and the offset again depends on the Shared expectedLocationsCount that
        ''' the last Validate reaching that level stored.
        ''' </summary>
        <GeneratedCodeAttribute("UiPath.Workflow", "6.0.0.0"),  _
         EditorBrowsableAttribute(EditorBrowsableState.Never),  _
         BrowsableAttribute(false)>  _
        Public Function InvokeExpression(ByVal expressionId As Integer, ByVal locations As IList(Of Location)) As Object Implements ICompiledExpressionRoot.InvokeExpression
            ' Even the constant of id 0 costs a full context construction here, because the
            ' context is built before the value is read.
            If (expressionId = 0) Then
                ' The Location-list constructor passes False down the chain and computes the
                ' offset once, as locations.Count minus 2, after any Validate reaching this level
                ' has run. Example: 4 locations give offset 2, so out_Browser is index 2 and
                ' ____currentDirectory____ is index 3.
                Dim dataContext As ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly = New ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly(locations, true)
                Return dataContext.ValueType___Expr0Get
            End If
            If (expressionId = 1) Then
                Dim dataContext As ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly = New ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly(locations, true)
                Return dataContext.ValueType___Expr1Get
            End If
            If (expressionId = 2) Then
                Dim dataContext As ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly = New ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly(locations, true)
                Return dataContext.ValueType___Expr2Get
            End If
            If (expressionId = 3) Then
                ' Id 3 uses the writable TypedDataContext2, as in the other overload, but builds a
                ' new instance per call instead of reusing the one in slot 1.
                Dim dataContext As ElvoTix_Login_Expressions_TypedDataContext2 = New ElvoTix_Login_Expressions_TypedDataContext2(locations, true)
                ' Without an activity context, GetLocation receives only the getter and setter,
                ' not the id or the root.
                Return dataContext.GetLocation(Of String)(AddressOf dataContext.ValueType___Expr3Get, AddressOf dataContext.ValueType___Expr3Set)
            End If
            If (expressionId = 4) Then
                Dim dataContext As ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly = New ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly(locations, true)
                Return dataContext.ValueType___Expr4Get
            End If
            If (expressionId = 5) Then
                Dim dataContext As ElvoTix_Login_Expressions_TypedDataContext2 = New ElvoTix_Login_Expressions_TypedDataContext2(locations, true)
                Return dataContext.GetLocation(Of UiPath.Core.UiElement)(AddressOf dataContext.ValueType___Expr5Get, AddressOf dataContext.ValueType___Expr5Set)
            End If
            If (expressionId = 6) Then
                ' Ids 6 and 7 build a writable TypedDataContext4. Its constructor subtracts 5 from
                ' the list length to find where the five-variable window starts.
                Dim dataContext As ElvoTix_Login_Expressions_TypedDataContext4 = New ElvoTix_Login_Expressions_TypedDataContext4(locations, true)
                Return dataContext.GetLocation(Of String)(AddressOf dataContext.ValueType___Expr6Get, AddressOf dataContext.ValueType___Expr6Set)
            End If
            If (expressionId = 7) Then
                Dim dataContext As ElvoTix_Login_Expressions_TypedDataContext4 = New ElvoTix_Login_Expressions_TypedDataContext4(locations, true)
                Return dataContext.GetLocation(Of System.Security.SecureString)(AddressOf dataContext.ValueType___Expr7Get, AddressOf dataContext.ValueType___Expr7Set)
            End If
            If (expressionId = 8) Then
                ' Ids 8 and 9 read through a fresh TypedDataContext4_ForReadOnly. It uses the same
                ' indexes 3 and 4 after the offset as the writable type.
                Dim dataContext As ElvoTix_Login_Expressions_TypedDataContext4_ForReadOnly = New ElvoTix_Login_Expressions_TypedDataContext4_ForReadOnly(locations, true)
                Return dataContext.ValueType___Expr8Get
            End If
            If (expressionId = 9) Then
                Dim dataContext As ElvoTix_Login_Expressions_TypedDataContext4_ForReadOnly = New ElvoTix_Login_Expressions_TypedDataContext4_ForReadOnly(locations, true)
                Return dataContext.ValueType___Expr9Get
            End If
            If (expressionId = 10) Then
                Dim dataContext As ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly = New ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly(locations, true)
                Return dataContext.ValueType___Expr10Get
            End If
            If (expressionId = 11) Then
                Dim dataContext As ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly = New ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly(locations, true)
                Return dataContext.ValueType___Expr11Get
            End If
            If (expressionId = 12) Then
                Dim dataContext As ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly = New ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly(locations, true)
                Return dataContext.ValueType___Expr12Get
            End If
            ' Id 13 mirrors id 3 here as well. The returned Location's setter writes the process
            ' working directory.
            If (expressionId = 13) Then
                Dim dataContext As ElvoTix_Login_Expressions_TypedDataContext2 = New ElvoTix_Login_Expressions_TypedDataContext2(locations, true)
                Return dataContext.GetLocation(Of String)(AddressOf dataContext.ValueType___Expr13Get, AddressOf dataContext.ValueType___Expr13Set)
            End If
            ' As in the other overload, an unknown id returns Nothing.
            Return Nothing
        End Function
        
        ''' <summary>
        ''' Each test is one AndAlso chain. The reference flag, the exact Type and the text are
        ''' compared first, and Validate runs only when all three match. The order matters because
        ''' Validate writes the Shared expectedLocationsCount of its classes; a branch whose text or
        ''' type does not match never touches those counts. Every Validate call passes True and
        ''' offset 0, so the offset is always worked out again from the end of the list.
        ''' </summary>
        <GeneratedCodeAttribute("UiPath.Workflow", "6.0.0.0"),  _
         EditorBrowsableAttribute(EditorBrowsableState.Never),  _
         BrowsableAttribute(false)>  _
        Public Function CanExecuteExpression(ByVal type As Type, ByVal expressionText As String, ByVal isReference As Boolean, ByVal locations As IList(Of LocationReference), ByRef expressionId As Integer) As Boolean Implements ICompiledExpressionRoot.CanExecuteExpression
            ' The checks run in order, and the first match sets expressionId. The text must match
            ' character for character, because VB string = uses binary comparison by default. A
            ' change of spacing or quoting in the workflow expression therefore finds no match and
            ' ends at -1.
            If ((Not (isReference) _
                        AndAlso ((type Is GetType(Boolean)) _
                        AndAlso (expressionText = "__TalbeBex.ElvoTix_Login__.CompilationFlags.EnableCurrentDirectoryWrapper"))) _
                        AndAlso ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly.Validate(locations, true, 0)) Then
                ' expressionId is ByRef, so the caller gets the id through it. The True result
                ' only reports that a match was found.
                expressionId = 0
                Return true
            End If
            ' Id 1 is the value read of the working directory. The same text with isReference True
            ' does not stop here and is matched further down.
            If ((Not (isReference) _
                        AndAlso ((type Is GetType(String)) _
                        AndAlso (expressionText = "System.Environment.CurrentDirectory"))) _
                        AndAlso ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly.Validate(locations, true, 0)) Then
                expressionId = 1
                Return true
            End If
            ' This text is VB source: doubled quotes stand for one quote character, and "\"C is a
            ' Char literal. It must equal the workflow's expression exactly, so any edit to
            ' __Expr2Get needs the same edit here.
            If ((Not (isReference) _
                        AndAlso ((type Is GetType(String)) _
                        AndAlso (expressionText = "System.IO.Path.Combine(new System.IO.FileInfo(System.Type.GetType(""TalbeBex.ElvoTix_Login, ElvoTix.ActivitiesV2"").Assembly.Location).Directory.FullName, ""..\..\content"".Replace(""\""C, System.IO.Path.DirectorySeparatorChar))"))) _
                        AndAlso ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly.Validate(locations, true, 0)) Then
                expressionId = 2
                Return true
            End If
            ' isReference separates writing System.Environment.CurrentDirectory from reading it at
            ' id 1. The same text maps to a different id and context type depending on this flag.
            If ((isReference _
                        AndAlso ((type Is GetType(String)) _
                        AndAlso (expressionText = "System.Environment.CurrentDirectory"))) _
                        AndAlso ElvoTix_Login_Expressions_TypedDataContext2.Validate(locations, true, 0)) Then
                expressionId = 3
                Return true
            End If
            ' The compared text includes the quote marks of a VB string literal, doubled inside
            ' this VB literal, because the workflow expression is a quoted string and not a bare
            ' name. The Type must be Object, so a request for String does not match.
            If ((Not (isReference) _
                        AndAlso ((type Is GetType(Object)) _
                        AndAlso (expressionText = """Enter 'ElvoTix_Login'"""))) _
                        AndAlso ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly.Validate(locations, true, 0)) Then
                expressionId = 4
                Return true
            End If
            ' out_Browser is accepted only as a reference of exact type UiElement.
            ' TypedDataContext2.Validate then requires the last two references to be out_Browser
            ' and ____currentDirectory____, in that order.
            If ((isReference _
                        AndAlso ((type Is GetType(UiPath.Core.UiElement)) _
                        AndAlso (expressionText = "out_Browser"))) _
                        AndAlso ElvoTix_Login_Expressions_TypedDataContext2.Validate(locations, true, 0)) Then
                expressionId = 5
                Return true
            End If
            ' Username as a reference needs the writable TypedDataContext4, which checks the five
            ' slots of that chain. Read as a value, Username is matched at id 8 against the
            ' ForReadOnly chain instead.
            If ((isReference _
                        AndAlso ((type Is GetType(String)) _
                        AndAlso (expressionText = "Username"))) _
                        AndAlso ElvoTix_Login_Expressions_TypedDataContext4.Validate(locations, true, 0)) Then
                expressionId = 6
                Return true
            End If
            ' Password as a reference is typed SecureString. The Type check is exact, so a request
            ' for String or Object does not match this branch.
            If ((isReference _
                        AndAlso ((type Is GetType(System.Security.SecureString)) _
                        AndAlso (expressionText = "Password"))) _
                        AndAlso ElvoTix_Login_Expressions_TypedDataContext4.Validate(locations, true, 0)) Then
                expressionId = 7
                Return true
            End If
            ' Username as a value is checked against the read-only level-4 chain. That chain
            ' requires the same five trailing references as the writable one.
            If ((Not (isReference) _
                        AndAlso ((type Is GetType(String)) _
                        AndAlso (expressionText = "Username"))) _
                        AndAlso ElvoTix_Login_Expressions_TypedDataContext4_ForReadOnly.Validate(locations, true, 0)) Then
                expressionId = 8
                Return true
            End If
            ' Password as a value must still be requested as SecureString. A String request for
            ' Password matches no branch and ends with -1.
            If ((Not (isReference) _
                        AndAlso ((type Is GetType(System.Security.SecureString)) _
                        AndAlso (expressionText = "Password"))) _
                        AndAlso ElvoTix_Login_Expressions_TypedDataContext4_ForReadOnly.Validate(locations, true, 0)) Then
                expressionId = 9
                Return true
            End If
            ' The exit message is matched the same way as the entry message at id 4, with its
            ' quote marks and the Object type.
            If ((Not (isReference) _
                        AndAlso ((type Is GetType(Object)) _
                        AndAlso (expressionText = """Exit 'ElvoTix_Login'"""))) _
                        AndAlso ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly.Validate(locations, true, 0)) Then
                expressionId = 10
                Return true
            End If
            If ((Not (isReference) _
                        AndAlso ((type Is GetType(Boolean)) _
                        AndAlso (expressionText = "__TalbeBex.ElvoTix_Login__.CompilationFlags.EnableCurrentDirectoryWrapper"))) _
                        AndAlso ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly.Validate(locations, true, 0)) Then
                expressionId = 11
                Return true
            End If
            ' The text is the bare variable name, matched exactly including its leading and
            ' trailing underscores, and read as a String value.
            If ((Not (isReference) _
                        AndAlso ((type Is GetType(String)) _
                        AndAlso (expressionText = "____currentDirectory____"))) _
                        AndAlso ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly.Validate(locations, true, 0)) Then
                expressionId = 12
                Return true
            End If
            If ((isReference _
                        AndAlso ((type Is GetType(String)) _
                        AndAlso (expressionText = "System.Environment.CurrentDirectory"))) _
                        AndAlso ElvoTix_Login_Expressions_TypedDataContext2.Validate(locations, true, 0)) Then
                expressionId = 13
                Return true
            End If
            ' False with -1 means no compiled expression exists for this combination of text,
            ' type, reference flag and scope.
            expressionId = -1
            Return false
        End Function
        
        <GeneratedCodeAttribute("UiPath.Workflow", "6.0.0.0"),  _
         EditorBrowsableAttribute(EditorBrowsableState.Never),  _
         BrowsableAttribute(false)>  _
        Public Function GetRequiredLocations(ByVal expressionId As Integer) As IList(Of String) Implements ICompiledExpressionRoot.GetRequiredLocations
            ' Every expression here reads its variables through the data context, so no id lists
            ' extra required locations.
            Return New List(Of String)
        End Function
        
        <GeneratedCodeAttribute("UiPath.Workflow", "6.0.0.0"),  _
         EditorBrowsableAttribute(EditorBrowsableState.Never),  _
         BrowsableAttribute(false)>  _
        Public Function GetExpressionTreeForExpression(ByVal expressionId As Integer, ByVal locationReferences As IList(Of LocationReference)) As Expression Implements ICompiledExpressionRoot.GetExpressionTreeForExpression
            ' Each id must build the same context type that InvokeExpression uses for it. The
            ' trees use the constructor that takes no offset.
            If (expressionId = 0) Then
                ' This constructor takes only location references and never calls
                ' SetLocationsOffset, so locationsOffset stays 0 in every context built in this
                ' method. Each tree gets its own new context object.
                Return New ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly(locationReferences).__Expr0GetTree
            End If
            If (expressionId = 1) Then
                Return New ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly(locationReferences).__Expr1GetTree
            End If
            If (expressionId = 2) Then
                Return New ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly(locationReferences).__Expr2GetTree
            End If
            If (expressionId = 3) Then
                Return New ElvoTix_Login_Expressions_TypedDataContext2(locationReferences).__Expr3GetTree
            End If
            If (expressionId = 4) Then
                Return New ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly(locationReferences).__Expr4GetTree
            End If
            If (expressionId = 5) Then
                Return New ElvoTix_Login_Expressions_TypedDataContext2(locationReferences).__Expr5GetTree
            End If
            If (expressionId = 6) Then
                Return New ElvoTix_Login_Expressions_TypedDataContext4(locationReferences).__Expr6GetTree
            End If
            If (expressionId = 7) Then
                Return New ElvoTix_Login_Expressions_TypedDataContext4(locationReferences).__Expr7GetTree
            End If
            If (expressionId = 8) Then
                Return New ElvoTix_Login_Expressions_TypedDataContext4_ForReadOnly(locationReferences).__Expr8GetTree
            End If
            If (expressionId = 9) Then
                Return New ElvoTix_Login_Expressions_TypedDataContext4_ForReadOnly(locationReferences).__Expr9GetTree
            End If
            If (expressionId = 10) Then
                Return New ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly(locationReferences).__Expr10GetTree
            End If
            If (expressionId = 11) Then
                Return New ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly(locationReferences).__Expr11GetTree
            End If
            If (expressionId = 12) Then
                Return New ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly(locationReferences).__Expr12GetTree
            End If
            If (expressionId = 13) Then
                Return New ElvoTix_Login_Expressions_TypedDataContext2(locationReferences).__Expr13GetTree
            End If
            ' An id outside 0 to 13 returns Nothing here too, as in both InvokeExpression
            ' overloads.
            Return Nothing
        End Function
        
        ''' <summary>
        ''' This is the root of the writable chain. It declares no variables and keeps an offset
        ''' field that the subclasses forward to. Each level adds variables at fixed indexes after
        ''' the offset: level 1 adds out_Browser at 0, level 2 adds ____currentDirectory____ at 1,
        ''' level 3 adds WSSessionData at 2, and level 4 adds Username and Password at 3 and 4.
        ''' </summary>
        <GeneratedCodeAttribute("UiPath.Workflow", "6.0.0.0"),  _
         EditorBrowsableAttribute(EditorBrowsableState.Never),  _
         BrowsableAttribute(false)>  _
        Private Class ElvoTix_Login_Expressions_TypedDataContext0
            Inherits CompiledDataContext
            
            ''' <summary>
            ''' This level's own copy of the offset. Subclass overrides of SetLocationsOffset
            ''' forward their value down to here, so after construction it holds the same number as
            ''' theirs.
            ''' </summary>
            Private locationsOffset As Integer
            
            ''' <summary>
            ''' Shared by all instances of this class and written only by its own Validate, which
            ''' always stores 0.
            ''' </summary>
            Private Shared expectedLocationsCount As Integer
            
            ''' <summary>
            ''' Subclass constructors call this with False. The subtraction here therefore runs only
            ''' when this class itself is built with True, and with a count of 0 the offset would
            ''' equal the whole list length.
            ''' </summary>
            Public Sub New(ByVal locations As IList(Of LocationReference), ByVal activityContext As ActivityContext, ByVal computelocationsOffset As Boolean)
                MyBase.New(locations, activityContext)
                If computelocationsOffset Then
                    Me.SetLocationsOffset((locations.Count - expectedLocationsCount))
                End If
            End Sub
            
            ''' <summary>
            ''' The same rule applies to a list of Location objects. True subtracts the expected
            ''' count from the list length; False leaves the offset at 0 until a subclass sets it.
            ''' </summary>
            Public Sub New(ByVal locations As IList(Of Location), ByVal computelocationsOffset As Boolean)
                MyBase.New(locations)
                If computelocationsOffset Then
                    Me.SetLocationsOffset((locations.Count - expectedLocationsCount))
                End If
            End Sub
            
            ''' <summary>
            ''' Used when only references are known, as for expression trees. No offset is computed,
            ''' so locationsOffset keeps its default of 0.
            ''' </summary>
            Public Sub New(ByVal locationReferences As IList(Of LocationReference))
                MyBase.New(locationReferences)
            End Sub
            
            Friend Shared Function GetDataContextActivitiesHelper(ByVal compiledRoot As Activity, ByVal forImplementation As Boolean) As Object
                ' This only forwards to CompiledDataContext. The root class calls it once per
                ' instance and stores the result.
                Return CompiledDataContext.GetDataContextActivities(compiledRoot, forImplementation)
            End Function
            
            ''' <summary>
            ''' Forwards unchanged. compiledDataContextCount is the number of slots the caller wants
            ''' in the returned array.
            ''' </summary>
            Friend Shared Function GetCompiledDataContextCacheHelper(ByVal dataContextActivities As Object, ByVal activityContext As ActivityContext, ByVal compiledRoot As Activity, ByVal forImplementation As Boolean, ByVal compiledDataContextCount As Integer) As CompiledDataContext()
                Return CompiledDataContext.GetCompiledDataContextCache(dataContextActivities, activityContext, compiledRoot, forImplementation, compiledDataContextCount)
            End Function
            
            ''' <summary>
            ''' Overridable, so a call on the most derived type runs that type's override first.
            ''' Each override stores the value in its own private field and passes it on, and the
            ''' chain ends here.
            ''' </summary>
            Public Overridable Sub SetLocationsOffset(ByVal locationsOffsetValue As Integer)
                Me.locationsOffset = locationsOffsetValue
            End Sub
            
            ''' <summary>
            ''' Level 0 has no variable to check, so a list passes here whatever it holds. Every
            ''' writable Validate chain ends in this method.
            ''' </summary>
            Public Shared Function Validate(ByVal locationReferences As IList(Of LocationReference), ByVal validateLocationCount As Boolean, ByVal offset As Integer) As Boolean
                If (validateLocationCount _
                            AndAlso (locationReferences.Count < 0)) Then
                    Return false
                End If
                ' This level declares no variables, so it records a count of zero and accepts the
                ' list.
                expectedLocationsCount = 0
                Return true
            End Function
        End Class
        
        ''' <summary>
        ''' The ForReadOnly chain mirrors the writable chain slot for slot but exposes getters only.
        ''' Value expressions use this chain, and reference expressions use the writable one.
        ''' </summary>
        <GeneratedCodeAttribute("UiPath.Workflow", "6.0.0.0"),  _
         EditorBrowsableAttribute(EditorBrowsableState.Never),  _
         BrowsableAttribute(false)>  _
        Private Class ElvoTix_Login_Expressions_TypedDataContext0_ForReadOnly
            Inherits CompiledDataContext
            
            ''' <summary>
            ''' Read-only counterpart of the level-0 offset. The ForReadOnly overrides of
            ''' SetLocationsOffset fill it in the same way.
            ''' </summary>
            Private locationsOffset As Integer
            
            ''' <summary>
            ''' Written only by this class's Validate, which always stores 0.
            ''' </summary>
            Private Shared expectedLocationsCount As Integer
            
            ''' <summary>
            ''' Same as the writable level 0: subclasses pass False, and only a direct build with
            ''' True subtracts here.
            ''' </summary>
            Public Sub New(ByVal locations As IList(Of LocationReference), ByVal activityContext As ActivityContext, ByVal computelocationsOffset As Boolean)
                MyBase.New(locations, activityContext)
                If computelocationsOffset Then
                    Me.SetLocationsOffset((locations.Count - expectedLocationsCount))
                End If
            End Sub
            
            ''' <summary>
            ''' Location-list form of the same rule, used when the read-only chain is built without
            ''' an ActivityContext.
            ''' </summary>
            Public Sub New(ByVal locations As IList(Of Location), ByVal computelocationsOffset As Boolean)
                MyBase.New(locations)
                If computelocationsOffset Then
                    Me.SetLocationsOffset((locations.Count - expectedLocationsCount))
                End If
            End Sub
            
            Public Sub New(ByVal locationReferences As IList(Of LocationReference))
                MyBase.New(locationReferences)
            End Sub
            
            ''' <summary>
            ''' Same forwarding helper as on the writable level 0. InvokeExpression calls this one
            ''' for the one-time data-context lookup.
            ''' </summary>
            Friend Shared Function GetDataContextActivitiesHelper(ByVal compiledRoot As Activity, ByVal forImplementation As Boolean) As Object
                Return CompiledDataContext.GetDataContextActivities(compiledRoot, forImplementation)
            End Function
            
            Friend Shared Function GetCompiledDataContextCacheHelper(ByVal dataContextActivities As Object, ByVal activityContext As ActivityContext, ByVal compiledRoot As Activity, ByVal forImplementation As Boolean, ByVal compiledDataContextCount As Integer) As CompiledDataContext()
                Return CompiledDataContext.GetCompiledDataContextCache(dataContextActivities, activityContext, compiledRoot, forImplementation, compiledDataContextCount)
            End Function
            
            ''' <summary>
            ''' End point of the ForReadOnly SetLocationsOffset chain. It only stores the value.
            ''' </summary>
            Public Overridable Sub SetLocationsOffset(ByVal locationsOffsetValue As Integer)
                Me.locationsOffset = locationsOffsetValue
            End Sub
            
            ''' <summary>
            ''' Every ForReadOnly Validate chain ends here. It checks no slot and returns True.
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
        
        <GeneratedCodeAttribute("UiPath.Workflow", "6.0.0.0"),  _
         EditorBrowsableAttribute(EditorBrowsableState.Never),  _
         BrowsableAttribute(false)>  _
        Private Class ElvoTix_Login_Expressions_TypedDataContext1
            Inherits ElvoTix_Login_Expressions.ElvoTix_Login_Expressions_TypedDataContext0
            
            ''' <summary>
            ''' A separate private field with the same name as the base's field. The out_Browser
            ''' property reads this one, which is why SetLocationsOffset must set it.
            ''' </summary>
            Private locationsOffset As Integer
            
            ''' <summary>
            ''' Each class declares its own Shared count, so Validate on one class does not change
            ''' the count another class reads.
            ''' </summary>
            Private Shared expectedLocationsCount As Integer
            
            ''' <summary>
            ''' Passes False to level 0. When asked, it computes the offset as the list length minus
            ''' 1, the slot count of this level.
            ''' </summary>
            Public Sub New(ByVal locations As IList(Of LocationReference), ByVal activityContext As ActivityContext, ByVal computelocationsOffset As Boolean)
                MyBase.New(locations, activityContext, false)
                If computelocationsOffset Then
                    Me.SetLocationsOffset((locations.Count - expectedLocationsCount))
                End If
            End Sub
            
            ''' <summary>
            ''' Same logic for a Location list. The derived levels pass False here, so this
            ''' subtraction only runs for a direct build of level 1.
            ''' </summary>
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
            ''' Slot 0 of the window. The getter casts the stored Object to UiElement, and the
            ''' setter stores the value as given.
            ''' </summary>
            Protected Property out_Browser() As UiPath.Core.UiElement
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
            ''' Identical forwarding helper. Declaring it again lets a caller name the class it
            ''' expects in a slot.
            ''' </summary>
            Friend Shared Function GetCompiledDataContextCacheHelper(ByVal dataContextActivities As Object, ByVal activityContext As ActivityContext, ByVal compiledRoot As Activity, ByVal forImplementation As Boolean, ByVal compiledDataContextCount As Integer) As CompiledDataContext()
                Return CompiledDataContext.GetCompiledDataContextCache(dataContextActivities, activityContext, compiledRoot, forImplementation, compiledDataContextCount)
            End Function
            
            ''' <summary>
            ''' Stores the offset for out_Browser, then forwards it so that level 0 holds the same
            ''' value.
            ''' </summary>
            Public Overrides Sub SetLocationsOffset(ByVal locationsOffsetValue As Integer)
                Me.locationsOffset = locationsOffsetValue
                MyBase.SetLocationsOffset(Me.locationsOffset)
            End Sub
            
            ''' <summary>
            ''' Validate is Shared, so it cannot be overridden. Each class hides its base's Validate
            ''' and calls that base by name, so the order of checks is fixed by these explicit calls
            ''' rather than by inheritance.
            ''' </summary>
            Public Shared Shadows Function Validate(ByVal locationReferences As IList(Of LocationReference), ByVal validateLocationCount As Boolean, ByVal offset As Integer) As Boolean
                ' A list with no references returns False here before any index is read. Otherwise
                ' the offset computed below would be -1 and the name check would index -1.
                If (validateLocationCount _
                            AndAlso (locationReferences.Count < 1)) Then
                    Return false
                End If
                If validateLocationCount Then
                    ' When counting is requested, the offset passed in is replaced by Count minus
                    ' the slots of this level. Only the calls from subclasses supply an offset
                    ' that is kept.
                    offset = (locationReferences.Count - 1)
                End If
                ' Written on every call that passes the length check, including calls that then
                ' fail the name check.
                expectedLocationsCount = 1
                ' out_Browser must be the first slot of the window and have exactly the type
                ' UiElement. IsNot compares Type objects, so a variable declared with a derived
                ' type fails this check.
                If ((locationReferences((offset + 0)).Name <> "out_Browser") _
                            OrElse (locationReferences((offset + 0)).Type IsNot GetType(UiPath.Core.UiElement))) Then
                    Return false
                End If
                ' Level 0 adds no condition, so out_Browser alone decides the result. Example:
                ' references [x, out_Browser] give offset 1, and the call passes when index 1 is
                ' named out_Browser with type UiElement.
                Return ElvoTix_Login_Expressions_TypedDataContext0.Validate(locationReferences, false, offset)
            End Function
        End Class
        
        <GeneratedCodeAttribute("UiPath.Workflow", "6.0.0.0"),  _
         EditorBrowsableAttribute(EditorBrowsableState.Never),  _
         BrowsableAttribute(false)>  _
        Private Class ElvoTix_Login_Expressions_TypedDataContext1_ForReadOnly
            Inherits ElvoTix_Login_Expressions.ElvoTix_Login_Expressions_TypedDataContext0_ForReadOnly
            
            ''' <summary>
            ''' Read-only level-1 offset, read by the read-only out_Browser property.
            ''' </summary>
            Private locationsOffset As Integer
            
            Private Shared expectedLocationsCount As Integer
            
            ''' <summary>
            ''' Same construction rule as TypedDataContext1: pass False down and, when asked,
            ''' subtract 1 here.
            ''' </summary>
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
            ''' This is the same slot 0 as the writable out_Browser, but read-only, for use by value
            ''' expressions.
            ''' </summary>
            Protected ReadOnly Property out_Browser() As UiPath.Core.UiElement
                Get
                    Return CType(Me.GetVariableValue((0 _
                                    + Me.locationsOffset)),UiPath.Core.UiElement)
                End Get
            End Property
            
            Friend Shared Function GetCompiledDataContextCacheHelper(ByVal dataContextActivities As Object, ByVal activityContext As ActivityContext, ByVal compiledRoot As Activity, ByVal forImplementation As Boolean, ByVal compiledDataContextCount As Integer) As CompiledDataContext()
                Return CompiledDataContext.GetCompiledDataContextCache(dataContextActivities, activityContext, compiledRoot, forImplementation, compiledDataContextCount)
            End Function
            
            ''' <summary>
            ''' Stores and forwards, so the read-only out_Browser and level 0 agree on the offset.
            ''' </summary>
            Public Overrides Sub SetLocationsOffset(ByVal locationsOffsetValue As Integer)
                Me.locationsOffset = locationsOffsetValue
                MyBase.SetLocationsOffset(Me.locationsOffset)
            End Sub
            
            ''' <summary>
            ''' Same checks as TypedDataContext1.Validate: at least one reference, slot 0 named
            ''' out_Browser with type exactly UiElement, then level 0.
            ''' </summary>
            Public Shared Shadows Function Validate(ByVal locationReferences As IList(Of LocationReference), ByVal validateLocationCount As Boolean, ByVal offset As Integer) As Boolean
                If (validateLocationCount _
                            AndAlso (locationReferences.Count < 1)) Then
                    Return false
                End If
                If validateLocationCount Then
                    offset = (locationReferences.Count - 1)
                End If
                expectedLocationsCount = 1
                If ((locationReferences((offset + 0)).Name <> "out_Browser") _
                            OrElse (locationReferences((offset + 0)).Type IsNot GetType(UiPath.Core.UiElement))) Then
                    Return false
                End If
                Return ElvoTix_Login_Expressions_TypedDataContext0_ForReadOnly.Validate(locationReferences, false, offset)
            End Function
        End Class
        
        <GeneratedCodeAttribute("UiPath.Workflow", "6.0.0.0"),  _
         EditorBrowsableAttribute(EditorBrowsableState.Never),  _
         BrowsableAttribute(false)>  _
        Private Class ElvoTix_Login_Expressions_TypedDataContext2
            Inherits ElvoTix_Login_Expressions.ElvoTix_Login_Expressions_TypedDataContext1
            
            ''' <summary>
            ''' Level-2 offset used by the ____currentDirectory____ property declared on this level.
            ''' </summary>
            Private locationsOffset As Integer
            
            Private Shared expectedLocationsCount As Integer
            
            ''' <summary>
            ''' InvokeExpression builds this type with True for ids 3, 5 and 13. The offset is the
            ''' list length minus 2. Any Validate that reaches this level, including those of levels
            ''' 3, 4 and 5, stores the same 2, so the order in which they ran does not matter.
            ''' Example: 6 locations give offset 4, so out_Browser is index 4 and
            ''' ____currentDirectory____ is index 5.
            ''' </summary>
            Public Sub New(ByVal locations As IList(Of LocationReference), ByVal activityContext As ActivityContext, ByVal computelocationsOffset As Boolean)
                MyBase.New(locations, activityContext, false)
                If computelocationsOffset Then
                    Me.SetLocationsOffset((locations.Count - expectedLocationsCount))
                End If
            End Sub
            
            ''' <summary>
            ''' Used by the InvokeExpression overload without an ActivityContext for ids 3, 5 and
            ''' 13.
            ''' </summary>
            Public Sub New(ByVal locations As IList(Of Location), ByVal computelocationsOffset As Boolean)
                MyBase.New(locations, false)
                If computelocationsOffset Then
                    Me.SetLocationsOffset((locations.Count - expectedLocationsCount))
                End If
            End Sub
            
            ''' <summary>
            ''' Used only to build the trees for ids 3, 5 and 13. The offset stays 0.
            ''' </summary>
            Public Sub New(ByVal locationReferences As IList(Of LocationReference))
                MyBase.New(locationReferences)
            End Sub
            
            ''' <summary>
            ''' ____currentDirectory____ is slot 1 of the window. It is declared on level 2, so
            ''' every context above it in the chain sees it at the same index.
            ''' </summary>
            Protected Property ____currentDirectory____() As String
                Get
                    ' Index 1 after the offset. The stored Object is cast to String.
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
            
            ''' <summary>
            ''' Stores the offset for ____currentDirectory____ and passes it down to level 1, which
            ''' uses it for out_Browser.
            ''' </summary>
            Public Overrides Sub SetLocationsOffset(ByVal locationsOffsetValue As Integer)
                Me.locationsOffset = locationsOffsetValue
                MyBase.SetLocationsOffset(Me.locationsOffset)
            End Sub
            
            Friend Function __Expr3GetTree() As Expression
                ' This tree reads Environment.CurrentDirectory through its get_CurrentDirectory
                ' accessor and must stay equivalent to __Expr3Get.
                Dim lambda As Expression(Of Func(Of String)) = Expression.Lambda(Of Func(Of String))(Expression.[Property](Nothing, GetType(Environment).GetMethod("get_CurrentDirectory")))
                Return Me.RewriteExpressionTree(lambda)
            End Function
            
            <DebuggerHiddenAttribute()>  _
            Public Function __Expr3Get() As String
                ' Reads the process working directory at the moment of the call. The value is not
                ' kept in the context.
                Return Environment.CurrentDirectory
            End Function
            
            ''' <summary>
            ''' This is the getter handed to GetLocation for id 3. It calls GetValueTypeValues
            ''' before reading, the first step every getter wrapper here takes.
            ''' </summary>
            Public Function ValueType___Expr3Get() As String
                Me.GetValueTypeValues()
                Return Me.__Expr3Get()
            End Function
            
            <DebuggerHiddenAttribute()>  _
            Public Sub __Expr3Set(ByVal value As String)
                ' Environment.CurrentDirectory belongs to the whole process. This setter changes
                ' how relative paths resolve for every thread in the process, not only for this
                ' step. Assigning a directory that does not exist throws
                ' DirectoryNotFoundException.
                Environment.CurrentDirectory = value
            End Sub
            
            ''' <summary>
            ''' Setter wrappers call GetValueTypeValues before the write and SetValueTypeValues
            ''' after it. Getter wrappers only make the first call.
            ''' </summary>
            Public Sub ValueType___Expr3Set(ByVal value As String)
                Me.GetValueTypeValues()
                Me.__Expr3Set(value)
                Me.SetValueTypeValues()
            End Sub
            
            Friend Function __Expr5GetTree() As Expression
                ' The getter is looked up on TypedDataContext1, where out_Browser is declared,
                ' with NonPublic because the property is Protected. A renamed property makes
                ' GetMethod return Nothing and Expression.Property throw.
                Dim lambda As Expression(Of Func(Of UiPath.Core.UiElement)) = Expression.Lambda(Of Func(Of UiPath.Core.UiElement))(Expression.[Property](Expression.Constant(Me, GetType(ElvoTix_Login_Expressions.ElvoTix_Login_Expressions_TypedDataContext2)), GetType(ElvoTix_Login_Expressions.ElvoTix_Login_Expressions_TypedDataContext1).GetMethod("get_out_Browser", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance)))
                Return Me.RewriteExpressionTree(lambda)
            End Function
            
            <DebuggerHiddenAttribute()>  _
            Public Function __Expr5Get() As UiPath.Core.UiElement
                ' Reads the variable at offset plus 0 through the out_Browser property inherited
                ' from level 1.
                Return Me.out_Browser
            End Function
            
            ''' <summary>
            ''' Getter passed to GetLocation for id 5.
            ''' </summary>
            Public Function ValueType___Expr5Get() As UiPath.Core.UiElement
                Me.GetValueTypeValues()
                Return Me.__Expr5Get()
            End Function
            
            <DebuggerHiddenAttribute()>  _
            Public Sub __Expr5Set(ByVal value As UiPath.Core.UiElement)
                ' Writes through the inherited out_Browser setter, so the UiElement lands in the
                ' variable at offset plus 0.
                Me.out_Browser = value
            End Sub
            
            Public Sub ValueType___Expr5Set(ByVal value As UiPath.Core.UiElement)
                Me.GetValueTypeValues()
                Me.__Expr5Set(value)
                Me.SetValueTypeValues()
            End Sub
            
            ''' <summary>
            ''' Same tree as __Expr3GetTree, so ids 3 and 13 describe the same static property read.
            ''' </summary>
            Friend Function __Expr13GetTree() As Expression
                Dim lambda As Expression(Of Func(Of String)) = Expression.Lambda(Of Func(Of String))(Expression.[Property](Nothing, GetType(Environment).GetMethod("get_CurrentDirectory")))
                Return Me.RewriteExpressionTree(lambda)
            End Function
            
            <DebuggerHiddenAttribute()>  _
            Public Function __Expr13Get() As String
                ' Same read as __Expr3Get. It reflects any earlier write through id 3 or id 13,
                ' since both act on one process-wide value.
                Return Environment.CurrentDirectory
            End Function
            
            ''' <summary>
            ''' Getter passed to GetLocation for id 13.
            ''' </summary>
            Public Function ValueType___Expr13Get() As String
                Me.GetValueTypeValues()
                Return Me.__Expr13Get()
            End Function
            
            <DebuggerHiddenAttribute()>  _
            Public Sub __Expr13Set(ByVal value As String)
                ' This writes the same process-wide working directory as __Expr3Set, with the same
                ' DirectoryNotFoundException for a missing folder.
                Environment.CurrentDirectory = value
            End Sub
            
            Public Sub ValueType___Expr13Set(ByVal value As String)
                Me.GetValueTypeValues()
                Me.__Expr13Set(value)
                Me.SetValueTypeValues()
            End Sub
            
            ''' <summary>
            ''' Checks ____currentDirectory____ at offset plus 1 before level 1 checks out_Browser
            ''' at offset plus 0. A mismatch in the second slot stops the chain without looking at
            ''' the first.
            ''' </summary>
            Public Shared Shadows Function Validate(ByVal locationReferences As IList(Of LocationReference), ByVal validateLocationCount As Boolean, ByVal offset As Integer) As Boolean
                ' Fewer than two references returns False here, before offset plus 1 is used as an
                ' index.
                If (validateLocationCount _
                            AndAlso (locationReferences.Count < 2)) Then
                    Return false
                End If
                If validateLocationCount Then
                    ' Example: references [a, b, out_Browser, ____currentDirectory____] give
                    ' offset 2. Index 3 is checked here and index 2 by level 1.
                    offset = (locationReferences.Count - 2)
                End If
                expectedLocationsCount = 2
                If ((locationReferences((offset + 1)).Name <> "____currentDirectory____") _
                            OrElse (locationReferences((offset + 1)).Type IsNot GetType(String))) Then
                    Return false
                End If
                ' Passes False so that level 1 keeps offset 2 instead of recomputing it as the
                ' list length minus 1.
                Return ElvoTix_Login_Expressions_TypedDataContext1.Validate(locationReferences, false, offset)
            End Function
        End Class
        
        <GeneratedCodeAttribute("UiPath.Workflow", "6.0.0.0"),  _
         EditorBrowsableAttribute(EditorBrowsableState.Never),  _
         BrowsableAttribute(false)>  _
        Private Class ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly
            Inherits ElvoTix_Login_Expressions.ElvoTix_Login_Expressions_TypedDataContext1_ForReadOnly
            
            ''' <summary>
            ''' Read-only level-2 offset, read by ____currentDirectory____ on this level.
            ''' </summary>
            Private locationsOffset As Integer
            
            Private Shared expectedLocationsCount As Integer
            
            ''' <summary>
            ''' InvokeExpression builds this type with True for ids 0, 1, 2, 4, 10, 11 and 12, all
            ''' in slot 0. As on the writable level 2, the offset is the list length minus 2.
            ''' </summary>
            Public Sub New(ByVal locations As IList(Of LocationReference), ByVal activityContext As ActivityContext, ByVal computelocationsOffset As Boolean)
                MyBase.New(locations, activityContext, false)
                If computelocationsOffset Then
                    Me.SetLocationsOffset((locations.Count - expectedLocationsCount))
                End If
            End Sub
            
            ''' <summary>
            ''' Used by the overload without an ActivityContext for the same seven value ids.
            ''' </summary>
            Public Sub New(ByVal locations As IList(Of Location), ByVal computelocationsOffset As Boolean)
                MyBase.New(locations, false)
                If computelocationsOffset Then
                    Me.SetLocationsOffset((locations.Count - expectedLocationsCount))
                End If
            End Sub
            
            ''' <summary>
            ''' Used only for expression trees. The offset stays 0.
            ''' </summary>
            Public Sub New(ByVal locationReferences As IList(Of LocationReference))
                MyBase.New(locationReferences)
            End Sub
            
            ''' <summary>
            ''' Slot 1 with no setter. It reads the same variable the writable level 2 writes, as
            ''' long as both contexts were built with the same offset.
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
                ' The flag is compiled to the constant True. The value of
                ' CompilationFlags.EnableCurrentDirectoryWrapper is not read at run time, so
                ' changing the flag only takes effect once this tree and __Expr0Get change with
                ' it.
                Dim lambda As Expression(Of Func(Of Boolean)) = Expression.Lambda(Of Func(Of Boolean))(Expression.Constant(true, GetType(Boolean)))
                Return Me.RewriteExpressionTree(lambda)
            End Function
            
            <DebuggerHiddenAttribute()>  _
            Public Function __Expr0Get() As Boolean
                ' This must return the same constant as __Expr0GetTree, because the tree and this
                ' body are two forms of one expression.
                Return True
            End Function
            
            ''' <summary>
            ''' Called by InvokeExpression for id 0. GetValueTypeValues runs first, and then the
            ''' constant is returned.
            ''' </summary>
            Public Function ValueType___Expr0Get() As Boolean
                Me.GetValueTypeValues()
                Return Me.__Expr0Get()
            End Function
            
            ''' <summary>
            ''' Expression.Property with Nothing as the instance reads a static property, here
            ''' through the getter of Environment.CurrentDirectory.
            ''' </summary>
            Friend Function __Expr1GetTree() As Expression
                Dim lambda As Expression(Of Func(Of String)) = Expression.Lambda(Of Func(Of String))(Expression.[Property](Nothing, GetType(Environment).GetMethod("get_CurrentDirectory")))
                Return Me.RewriteExpressionTree(lambda)
            End Function
            
            <DebuggerHiddenAttribute()>  _
            Public Function __Expr1Get() As String
                ' The result reflects any earlier write through id 3 or id 13 in the same process.
                Return Environment.CurrentDirectory
            End Function
            
            ''' <summary>
            ''' Called by InvokeExpression for id 1.
            ''' </summary>
            Public Function ValueType___Expr1Get() As String
                Me.GetValueTypeValues()
                Return Me.__Expr1Get()
            End Function
            
            Friend Function __Expr2GetTree() As Expression
                ' This tree mirrors __Expr2Get step by step. The Char built by ToChar must stay
                ' the same character as the first Replace argument there, and it matches the "\"C
                ' in the text that CanExecuteExpression compares.
                Dim lambda As Expression(Of Func(Of String)) = Expression.Lambda(Of Func(Of String))(Expression.Call(Nothing, GetType(Path).GetMethod("Combine", System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Static, Nothing, New Type() {GetType(String), GetType(String)}, Nothing), New Expression() {Expression.[Property](Expression.[Property](Expression.[New](GetType(FileInfo).GetConstructor(System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Public, Nothing, New Type() {GetType(String)}, Nothing), New Expression() {Expression.[Property](Expression.[Property](Expression.Call(Nothing, GetType(Type).GetMethod("GetType", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Static Or System.Reflection.BindingFlags.Public, Nothing, New Type() {GetType(String)}, Nothing), New Expression() {Expression.Constant("TalbeBex.ElvoTix_Login, ElvoTix.ActivitiesV2")}), GetType(Type).GetMethod("get_Assembly")), GetType(System.Reflection.[Assembly]).GetMethod("get_Location", System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance))}), GetType(FileInfo).GetMethod("get_Directory")), GetType(System.IO.FileSystemInfo).GetMethod("get_FullName", System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance)), Expression.Call(Expression.Constant("..\..\content"),  _
                                GetType(String).GetMethod("Replace", System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance, Nothing, New Type() {GetType(Char), GetType(Char)}, Nothing), New Expression() {Expression.Constant(System.Convert.ToChar(CType(92,Integer))), Expression.Field(Nothing, GetType(Path).GetField("DirectorySeparatorChar", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Static Or System.Reflection.BindingFlags.Public))})}))
                Return Me.RewriteExpressionTree(lambda)
            End Function
            
            <DebuggerHiddenAttribute()>  _
            Public Function __Expr2Get() As String
                ' This resolves the type ElvoTix_Login in ElvoTix.ActivitiesV2, takes the folder
                ' of that assembly's file and appends ..\..\content, with its separators turned
                ' into Path.DirectorySeparatorChar. Example: an assembly at
                ' /pkg/lib/net6.0/ElvoTix.ActivitiesV2.dll gives /pkg/lib/net6.0/../../content.
                ' Path.Combine keeps the .. parts as they are. If the type cannot be resolved,
                ' Type.GetType returns Nothing and the Assembly access throws
                ' NullReferenceException.
                Return Path.Combine(CType(New FileInfo(System.Type.GetType("TalbeBex.ElvoTix_Login, ElvoTix.ActivitiesV2").Assembly.Location).Directory,System.IO.FileSystemInfo).FullName, "..\..\content".Replace(System.Convert.ToChar(CType(92,Integer)), Path.DirectorySeparatorChar))
            End Function
            
            ''' <summary>
            ''' Called by InvokeExpression for id 2. The path is worked out again on each call.
            ''' </summary>
            Public Function ValueType___Expr2Get() As String
                Me.GetValueTypeValues()
                Return Me.__Expr2Get()
            End Function
            
            Friend Function __Expr4GetTree() As Expression
                ' The constant is wrapped in Convert so that the lambda returns Object, the type
                ' CanExecuteExpression matched for id 4.
                Dim lambda As Expression(Of Func(Of Object)) = Expression.Lambda(Of Func(Of Object))(Expression.Convert(Expression.Constant("Enter 'ElvoTix_Login'"), GetType(Object)))
                Return Me.RewriteExpressionTree(lambda)
            End Function
            
            <DebuggerHiddenAttribute()>  _
            Public Function __Expr4Get() As Object
                ' This log text must match the literal in the expression text at id 4, quotes
                ' included.
                Return "Enter 'ElvoTix_Login'"
            End Function
            
            ''' <summary>
            ''' Called by InvokeExpression for id 4. The message comes back as Object.
            ''' </summary>
            Public Function ValueType___Expr4Get() As Object
                Me.GetValueTypeValues()
                Return Me.__Expr4Get()
            End Function
            
            ''' <summary>
            ''' Same shape as __Expr4GetTree with the exit text. The Convert gives the lambda the
            ''' Object type matched for id 10.
            ''' </summary>
            Friend Function __Expr10GetTree() As Expression
                Dim lambda As Expression(Of Func(Of Object)) = Expression.Lambda(Of Func(Of Object))(Expression.Convert(Expression.Constant("Exit 'ElvoTix_Login'"), GetType(Object)))
                Return Me.RewriteExpressionTree(lambda)
            End Function
            
            <DebuggerHiddenAttribute()>  _
            Public Function __Expr10Get() As Object
                ' This log text must match the literal at id 10. It is typed Object for the same
                ' reason as the entry message.
                Return "Exit 'ElvoTix_Login'"
            End Function
            
            ''' <summary>
            ''' Called by InvokeExpression for id 10.
            ''' </summary>
            Public Function ValueType___Expr10Get() As Object
                Me.GetValueTypeValues()
                Return Me.__Expr10Get()
            End Function
            
            ''' <summary>
            ''' Same constant tree as __Expr0GetTree. It must change together with __Expr11Get.
            ''' </summary>
            Friend Function __Expr11GetTree() As Expression
                Dim lambda As Expression(Of Func(Of Boolean)) = Expression.Lambda(Of Func(Of Boolean))(Expression.Constant(true, GetType(Boolean)))
                Return Me.RewriteExpressionTree(lambda)
            End Function
            
            <DebuggerHiddenAttribute()>  _
            Public Function __Expr11Get() As Boolean
                ' This is the same constant as __Expr0Get. The flag text is matched at id 0 and id
                ' 11, and both return True here.
                Return True
            End Function
            
            ''' <summary>
            ''' Called by InvokeExpression for id 11.
            ''' </summary>
            Public Function ValueType___Expr11Get() As Boolean
                Me.GetValueTypeValues()
                Return Me.__Expr11Get()
            End Function
            
            Friend Function __Expr12GetTree() As Expression
                ' The accessor name is get_ followed by the property name, which gives five
                ' underscores. Renaming the property without changing this string makes GetMethod
                ' return Nothing and Expression.Property throw.
                Dim lambda As Expression(Of Func(Of String)) = Expression.Lambda(Of Func(Of String))(Expression.[Property](Expression.Constant(Me, GetType(ElvoTix_Login_Expressions.ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly)), GetType(ElvoTix_Login_Expressions.ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly).GetMethod("get_____currentDirectory____", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance)))
                Return Me.RewriteExpressionTree(lambda)
            End Function
            
            <DebuggerHiddenAttribute()>  _
            Public Function __Expr12Get() As String
                ' This only reads the variable. The ForReadOnly context exposes
                ' ____currentDirectory____ without a setter.
                Return Me.____currentDirectory____
            End Function
            
            ''' <summary>
            ''' Called by InvokeExpression for id 12. It returns the variable's current String,
            ''' which may be Nothing if the variable was never set.
            ''' </summary>
            Public Function ValueType___Expr12Get() As String
                Me.GetValueTypeValues()
                Return Me.__Expr12Get()
            End Function
            
            ''' <summary>
            ''' Same conditions as TypedDataContext2.Validate, checked on the read-only chain. It
            ''' needs at least two references, with ____currentDirectory____ as String last and
            ''' out_Browser as UiElement just before it.
            ''' </summary>
            Public Shared Shadows Function Validate(ByVal locationReferences As IList(Of LocationReference), ByVal validateLocationCount As Boolean, ByVal offset As Integer) As Boolean
                ' Fewer than two references returns False before any index is read.
                If (validateLocationCount _
                            AndAlso (locationReferences.Count < 2)) Then
                    Return false
                End If
                If validateLocationCount Then
                    ' Example: exactly two references give offset 0, so index 1 must be
                    ' ____currentDirectory____ and index 0 must be out_Browser.
                    offset = (locationReferences.Count - 2)
                End If
                expectedLocationsCount = 2
                ' ____currentDirectory____ must sit in the second slot of the window and be
                ' declared exactly as String.
                If ((locationReferences((offset + 1)).Name <> "____currentDirectory____") _
                            OrElse (locationReferences((offset + 1)).Type IsNot GetType(String))) Then
                    Return false
                End If
                ' False keeps the offset, so level 1 checks the slot just before the one checked
                ' here.
                Return ElvoTix_Login_Expressions_TypedDataContext1_ForReadOnly.Validate(locationReferences, false, offset)
            End Function
        End Class
        
        <GeneratedCodeAttribute("UiPath.Workflow", "6.0.0.0"),  _
         EditorBrowsableAttribute(EditorBrowsableState.Never),  _
         BrowsableAttribute(false)>  _
        Private Class ElvoTix_Login_Expressions_TypedDataContext3
            Inherits ElvoTix_Login_Expressions.ElvoTix_Login_Expressions_TypedDataContext2
            
            ''' <summary>
            ''' Level-3 offset, read by WSSessionData.
            ''' </summary>
            Private locationsOffset As Integer
            
            Private Shared expectedLocationsCount As Integer
            
            ''' <summary>
            ''' InvokeExpression creates this level only as the base of TypedDataContext4, which
            ''' passes False. The offset here therefore arrives through SetLocationsOffset.
            ''' </summary>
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
            ''' Slot 2 belongs to WSSessionData, and that slot is what puts Username and Password at
            ''' 3 and 4. Removing or moving this variable shifts those indexes and makes the
            ''' Validate checks of context 4 fail.
            ''' </summary>
            Protected Property WSSessionData() As Object
                Get
                    ' Returned without a cast, since the declared type is Object.
                    Return Me.GetVariableValue((2 _
                                    + Me.locationsOffset))
                End Get
                Set
                    ' Stores the value at offset plus 2. No type conversion takes place.
                    Me.SetVariableValue((2 _
                                    + Me.locationsOffset), value)
                End Set
            End Property
            
            Friend Shared Function GetCompiledDataContextCacheHelper(ByVal dataContextActivities As Object, ByVal activityContext As ActivityContext, ByVal compiledRoot As Activity, ByVal forImplementation As Boolean, ByVal compiledDataContextCount As Integer) As CompiledDataContext()
                Return CompiledDataContext.GetCompiledDataContextCache(dataContextActivities, activityContext, compiledRoot, forImplementation, compiledDataContextCount)
            End Function
            
            ''' <summary>
            ''' Passes the offset on to level 2, which serves ____currentDirectory____, and from
            ''' there to level 1 for out_Browser.
            ''' </summary>
            Public Overrides Sub SetLocationsOffset(ByVal locationsOffsetValue As Integer)
                Me.locationsOffset = locationsOffsetValue
                MyBase.SetLocationsOffset(Me.locationsOffset)
            End Sub
            
            ''' <summary>
            ''' Level 3 needs at least three references. It checks WSSessionData at offset plus 2,
            ''' then level 2 checks offset plus 1 and level 1 checks offset plus 0. Example: three
            ''' references give offset 0, so indexes 2, 1 and 0 are checked in that order.
            ''' </summary>
            Public Shared Shadows Function Validate(ByVal locationReferences As IList(Of LocationReference), ByVal validateLocationCount As Boolean, ByVal offset As Integer) As Boolean
                ' Fewer than three references returns False before the index offset plus 2 is
                ' read.
                If (validateLocationCount _
                            AndAlso (locationReferences.Count < 3)) Then
                    Return false
                End If
                If validateLocationCount Then
                    offset = (locationReferences.Count - 3)
                End If
                expectedLocationsCount = 3
                ' Username and Password only validate when a variable named WSSessionData,
                ' declared exactly as Object, sits between ____currentDirectory____ and Username.
                If ((locationReferences((offset + 2)).Name <> "WSSessionData") _
                            OrElse (locationReferences((offset + 2)).Type IsNot GetType(Object))) Then
                    Return false
                End If
                ' False keeps this level's offset for the whole chain below.
                Return ElvoTix_Login_Expressions_TypedDataContext2.Validate(locationReferences, false, offset)
            End Function
        End Class
        
        <GeneratedCodeAttribute("UiPath.Workflow", "6.0.0.0"),  _
         EditorBrowsableAttribute(EditorBrowsableState.Never),  _
         BrowsableAttribute(false)>  _
        Private Class ElvoTix_Login_Expressions_TypedDataContext3_ForReadOnly
            Inherits ElvoTix_Login_Expressions.ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly
            
            ''' <summary>
            ''' Read-only level-3 offset, read by the read-only WSSessionData.
            ''' </summary>
            Private locationsOffset As Integer
            
            Private Shared expectedLocationsCount As Integer
            
            ''' <summary>
            ''' Reached only as the base of TypedDataContext4_ForReadOnly, which passes False.
            ''' </summary>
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
            ''' This is slot 2 read as Object without a cast, matching the exact Object type that
            ''' Validate requires.
            ''' </summary>
            Protected ReadOnly Property WSSessionData() As Object
                Get
                    Return Me.GetVariableValue((2 _
                                    + Me.locationsOffset))
                End Get
            End Property
            
            Friend Shared Function GetCompiledDataContextCacheHelper(ByVal dataContextActivities As Object, ByVal activityContext As ActivityContext, ByVal compiledRoot As Activity, ByVal forImplementation As Boolean, ByVal compiledDataContextCount As Integer) As CompiledDataContext()
                Return CompiledDataContext.GetCompiledDataContextCache(dataContextActivities, activityContext, compiledRoot, forImplementation, compiledDataContextCount)
            End Function
            
            ''' <summary>
            ''' Stores and forwards, so that the read-only ____currentDirectory____ and out_Browser
            ''' use the same window as WSSessionData.
            ''' </summary>
            Public Overrides Sub SetLocationsOffset(ByVal locationsOffsetValue As Integer)
                Me.locationsOffset = locationsOffsetValue
                MyBase.SetLocationsOffset(Me.locationsOffset)
            End Sub
            
            ''' <summary>
            ''' Same checks as TypedDataContext3.Validate on the read-only chain: at least three
            ''' references and WSSessionData as Object at offset plus 2, then levels 2 and 1.
            ''' </summary>
            Public Shared Shadows Function Validate(ByVal locationReferences As IList(Of LocationReference), ByVal validateLocationCount As Boolean, ByVal offset As Integer) As Boolean
                If (validateLocationCount _
                            AndAlso (locationReferences.Count < 3)) Then
                    Return false
                End If
                If validateLocationCount Then
                    offset = (locationReferences.Count - 3)
                End If
                expectedLocationsCount = 3
                If ((locationReferences((offset + 2)).Name <> "WSSessionData") _
                            OrElse (locationReferences((offset + 2)).Type IsNot GetType(Object))) Then
                    Return false
                End If
                ' False keeps the offset, so level 2 checks the slot just before WSSessionData.
                Return ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly.Validate(locationReferences, false, offset)
            End Function
        End Class
        
        <GeneratedCodeAttribute("UiPath.Workflow", "6.0.0.0"),  _
         EditorBrowsableAttribute(EditorBrowsableState.Never),  _
         BrowsableAttribute(false)>  _
        Private Class ElvoTix_Login_Expressions_TypedDataContext4
            Inherits ElvoTix_Login_Expressions.ElvoTix_Login_Expressions_TypedDataContext3
            
            ''' <summary>
            ''' Level-4 offset, read by Username and Password.
            ''' </summary>
            Private locationsOffset As Integer
            
            Private Shared expectedLocationsCount As Integer
            
            Public Sub New(ByVal locations As IList(Of LocationReference), ByVal activityContext As ActivityContext, ByVal computelocationsOffset As Boolean)
                ' Base constructors get False so that the offset is computed once, here, from the
                ' count of the most derived class. The chain of SetLocationsOffset overrides then
                ' passes that same offset down to every level.
                MyBase.New(locations, activityContext, false)
                If computelocationsOffset Then
                    ' expectedLocationsCount is Shared and is written only by this class's
                    ' Validate. CanExecuteExpression must therefore run Validate before
                    ' InvokeExpression builds this context with computelocationsOffset True. If
                    ' Validate has not run, the count is 0 and the offset equals the whole list
                    ' length. Example: with 8 locations and 5 expected, the offset is 3, so
                    ' Username reads index 6 and Password reads index 7.
                    Me.SetLocationsOffset((locations.Count - expectedLocationsCount))
                End If
            End Sub
            
            ''' <summary>
            ''' Used by the overload without an ActivityContext for ids 6 and 7. It subtracts 5 once
            ''' the level-4 Validate has stored that count.
            ''' </summary>
            Public Sub New(ByVal locations As IList(Of Location), ByVal computelocationsOffset As Boolean)
                MyBase.New(locations, false)
                If computelocationsOffset Then
                    Me.SetLocationsOffset((locations.Count - expectedLocationsCount))
                End If
            End Sub
            
            ''' <summary>
            ''' Used only for the trees of ids 6 and 7. The offset stays 0.
            ''' </summary>
            Public Sub New(ByVal locationReferences As IList(Of LocationReference))
                MyBase.New(locationReferences)
            End Sub
            
            ''' <summary>
            ''' Username is slot 3 after the offset. Id 6 reaches it as a writable location and id 8
            ''' as a read-only value.
            ''' </summary>
            Protected Property Username() As String
                Get
                    ' Index 3 after the offset. The stored Object is cast to String.
                    Return CType(Me.GetVariableValue((3 _
                                    + Me.locationsOffset)),String)
                End Get
                Set
                    Me.SetVariableValue((3 _
                                    + Me.locationsOffset), value)
                End Set
            End Property
            
            ''' <summary>
            ''' Password is carried as SecureString through the getter and setter. Nothing in this
            ''' file turns it into a String.
            ''' </summary>
            Protected Property Password() As System.Security.SecureString
                Get
                    Return CType(Me.GetVariableValue((4 _
                                    + Me.locationsOffset)),System.Security.SecureString)
                End Get
                Set
                    ' Stores the SecureString reference at offset plus 4.
                    Me.SetVariableValue((4 _
                                    + Me.locationsOffset), value)
                End Set
            End Property
            
            Friend Shared Function GetCompiledDataContextCacheHelper(ByVal dataContextActivities As Object, ByVal activityContext As ActivityContext, ByVal compiledRoot As Activity, ByVal forImplementation As Boolean, ByVal compiledDataContextCount As Integer) As CompiledDataContext()
                Return CompiledDataContext.GetCompiledDataContextCache(dataContextActivities, activityContext, compiledRoot, forImplementation, compiledDataContextCount)
            End Function
            
            Public Overrides Sub SetLocationsOffset(ByVal locationsOffsetValue As Integer)
                Me.locationsOffset = locationsOffsetValue
                ' Each level keeps its own private locationsOffset, so the call to the base must
                ' stay. Without it, out_Browser and ____currentDirectory____, which the base
                ' classes declare, would read indexes 0 and 1 of the whole list instead of the
                ' slots of this window.
                MyBase.SetLocationsOffset(Me.locationsOffset)
            End Sub
            
            Friend Function __Expr6GetTree() As Expression
                ' The tree binds Me as a constant, so it reads through this context instance.
                ' GetExpressionTreeForExpression builds a new context for every call, without an
                ' offset.
                Dim lambda As Expression(Of Func(Of String)) = Expression.Lambda(Of Func(Of String))(Expression.[Property](Expression.Constant(Me, GetType(ElvoTix_Login_Expressions.ElvoTix_Login_Expressions_TypedDataContext4)), GetType(ElvoTix_Login_Expressions.ElvoTix_Login_Expressions_TypedDataContext4).GetMethod("get_Username", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance)))
                Return Me.RewriteExpressionTree(lambda)
            End Function
            
            <DebuggerHiddenAttribute()>  _
            Public Function __Expr6Get() As String
                ' Reads Username at offset plus 3 through the writable property.
                Return Me.Username
            End Function
            
            ''' <summary>
            ''' Getter passed to GetLocation for id 6.
            ''' </summary>
            Public Function ValueType___Expr6Get() As String
                Me.GetValueTypeValues()
                Return Me.__Expr6Get()
            End Function
            
            <DebuggerHiddenAttribute()>  _
            Public Sub __Expr6Set(ByVal value As String)
                ' Writes Username at offset plus 3. The value comes from the activity that assigns
                ' through the Location of id 6.
                Me.Username = value
            End Sub
            
            Public Sub ValueType___Expr6Set(ByVal value As String)
                Me.GetValueTypeValues()
                Me.__Expr6Set(value)
                Me.SetValueTypeValues()
            End Sub
            
            ''' <summary>
            ''' Binds get_Password on TypedDataContext4 with NonPublic, because the property is
            ''' Protected. Renaming the property makes GetMethod return Nothing and
            ''' Expression.Property throw.
            ''' </summary>
            Friend Function __Expr7GetTree() As Expression
                Dim lambda As Expression(Of Func(Of System.Security.SecureString)) = Expression.Lambda(Of Func(Of System.Security.SecureString))(Expression.[Property](Expression.Constant(Me, GetType(ElvoTix_Login_Expressions.ElvoTix_Login_Expressions_TypedDataContext4)), GetType(ElvoTix_Login_Expressions.ElvoTix_Login_Expressions_TypedDataContext4).GetMethod("get_Password", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance)))
                Return Me.RewriteExpressionTree(lambda)
            End Function
            
            <DebuggerHiddenAttribute()>  _
            Public Function __Expr7Get() As System.Security.SecureString
                ' Returns the SecureString object stored in the variable. It is not converted to
                ' any other type.
                Return Me.Password
            End Function
            
            ''' <summary>
            ''' Getter passed to GetLocation for id 7.
            ''' </summary>
            Public Function ValueType___Expr7Get() As System.Security.SecureString
                Me.GetValueTypeValues()
                Return Me.__Expr7Get()
            End Function
            
            <DebuggerHiddenAttribute()>  _
            Public Sub __Expr7Set(ByVal value As System.Security.SecureString)
                ' Stores the given SecureString in the Password variable at offset plus 4.
                Me.Password = value
            End Sub
            
            Public Sub ValueType___Expr7Set(ByVal value As System.Security.SecureString)
                Me.GetValueTypeValues()
                Me.__Expr7Set(value)
                Me.SetValueTypeValues()
            End Sub
            
            Public Shared Shadows Function Validate(ByVal locationReferences As IList(Of LocationReference), ByVal validateLocationCount As Boolean, ByVal offset As Integer) As Boolean
                ' Fewer than five references returns False here, before offset plus 3 or plus 4 is
                ' used as an index.
                If (validateLocationCount _
                            AndAlso (locationReferences.Count < 5)) Then
                    Return false
                End If
                If validateLocationCount Then
                    ' Only the last five references are checked. With 7 references the offset is
                    ' 2: Password is checked at index 6, Username at 5, and the base classes check
                    ' WSSessionData at 4, ____currentDirectory____ at 3 and out_Browser at 2.
                    offset = (locationReferences.Count - 5)
                End If
                ' This is written on every call, even one that then returns False. The
                ' constructors read whatever the most recent call stored.
                expectedLocationsCount = 5
                ' Username is checked before Password, so a wrong Username fails the call without
                ' a look at Password.
                If ((locationReferences((offset + 3)).Name <> "Username") _
                            OrElse (locationReferences((offset + 3)).Type IsNot GetType(String))) Then
                    Return false
                End If
                ' The Type check is exact, so a Password variable declared as String fails here.
                If ((locationReferences((offset + 4)).Name <> "Password") _
                            OrElse (locationReferences((offset + 4)).Type IsNot GetType(System.Security.SecureString))) Then
                    Return false
                End If
                ' Passing False keeps the offset computed above. Each base class then checks its
                ' own slot inside the same window instead of recomputing the offset from its
                ' smaller count.
                Return ElvoTix_Login_Expressions_TypedDataContext3.Validate(locationReferences, false, offset)
            End Function
        End Class
        
        <GeneratedCodeAttribute("UiPath.Workflow", "6.0.0.0"),  _
         EditorBrowsableAttribute(EditorBrowsableState.Never),  _
         BrowsableAttribute(false)>  _
        Private Class ElvoTix_Login_Expressions_TypedDataContext4_ForReadOnly
            Inherits ElvoTix_Login_Expressions.ElvoTix_Login_Expressions_TypedDataContext3_ForReadOnly
            
            ''' <summary>
            ''' Read-only level-4 offset, read by Username and Password on this level.
            ''' </summary>
            Private locationsOffset As Integer
            
            Private Shared expectedLocationsCount As Integer
            
            ''' <summary>
            ''' InvokeExpression builds this type with True for ids 8 and 9 in slot 3. The offset is
            ''' the list length minus 5, as on the writable level 4.
            ''' </summary>
            Public Sub New(ByVal locations As IList(Of LocationReference), ByVal activityContext As ActivityContext, ByVal computelocationsOffset As Boolean)
                MyBase.New(locations, activityContext, false)
                If computelocationsOffset Then
                    Me.SetLocationsOffset((locations.Count - expectedLocationsCount))
                End If
            End Sub
            
            ''' <summary>
            ''' Used by the overload without an ActivityContext for ids 8 and 9.
            ''' </summary>
            Public Sub New(ByVal locations As IList(Of Location), ByVal computelocationsOffset As Boolean)
                MyBase.New(locations, false)
                If computelocationsOffset Then
                    Me.SetLocationsOffset((locations.Count - expectedLocationsCount))
                End If
            End Sub
            
            ''' <summary>
            ''' Used only for the trees of ids 8 and 9. The offset stays 0.
            ''' </summary>
            Public Sub New(ByVal locationReferences As IList(Of LocationReference))
                MyBase.New(locationReferences)
            End Sub
            
            ''' <summary>
            ''' Username and Password keep the indexes 3 and 4 of the writable chain, so both chains
            ''' read the same variables.
            ''' </summary>
            Protected ReadOnly Property Username() As String
                Get
                    ' Index 3 after the offset. The stored Object is cast to String.
                    Return CType(Me.GetVariableValue((3 _
                                    + Me.locationsOffset)),String)
                End Get
            End Property
            
            Protected ReadOnly Property Password() As System.Security.SecureString
                Get
                    ' SecureString is read with CType and no conversion, so a variable of another
                    ' type throws InvalidCastException here.
                    Return CType(Me.GetVariableValue((4 _
                                    + Me.locationsOffset)),System.Security.SecureString)
                End Get
            End Property
            
            Friend Shared Function GetCompiledDataContextCacheHelper(ByVal dataContextActivities As Object, ByVal activityContext As ActivityContext, ByVal compiledRoot As Activity, ByVal forImplementation As Boolean, ByVal compiledDataContextCount As Integer) As CompiledDataContext()
                Return CompiledDataContext.GetCompiledDataContextCache(dataContextActivities, activityContext, compiledRoot, forImplementation, compiledDataContextCount)
            End Function
            
            ''' <summary>
            ''' Stores and forwards, so that the read-only levels 3, 2 and 1 read the same window as
            ''' Username and Password.
            ''' </summary>
            Public Overrides Sub SetLocationsOffset(ByVal locationsOffsetValue As Integer)
                Me.locationsOffset = locationsOffsetValue
                MyBase.SetLocationsOffset(Me.locationsOffset)
            End Sub
            
            Friend Function __Expr8GetTree() As Expression
                ' This binds the read-only Username getter. GetMethod searches this ForReadOnly
                ' class, so renaming the property breaks the lookup here as well.
                Dim lambda As Expression(Of Func(Of String)) = Expression.Lambda(Of Func(Of String))(Expression.[Property](Expression.Constant(Me, GetType(ElvoTix_Login_Expressions.ElvoTix_Login_Expressions_TypedDataContext4_ForReadOnly)), GetType(ElvoTix_Login_Expressions.ElvoTix_Login_Expressions_TypedDataContext4_ForReadOnly).GetMethod("get_Username", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance)))
                Return Me.RewriteExpressionTree(lambda)
            End Function
            
            <DebuggerHiddenAttribute()>  _
            Public Function __Expr8Get() As String
                ' Reads Username at offset plus 3 without a setter.
                Return Me.Username
            End Function
            
            ''' <summary>
            ''' Called by InvokeExpression for id 8.
            ''' </summary>
            Public Function ValueType___Expr8Get() As String
                Me.GetValueTypeValues()
                Return Me.__Expr8Get()
            End Function
            
            ''' <summary>
            ''' Binds the read-only get_Password on this class. A rename of the property breaks this
            ''' lookup, as it does for Username.
            ''' </summary>
            Friend Function __Expr9GetTree() As Expression
                Dim lambda As Expression(Of Func(Of System.Security.SecureString)) = Expression.Lambda(Of Func(Of System.Security.SecureString))(Expression.[Property](Expression.Constant(Me, GetType(ElvoTix_Login_Expressions.ElvoTix_Login_Expressions_TypedDataContext4_ForReadOnly)), GetType(ElvoTix_Login_Expressions.ElvoTix_Login_Expressions_TypedDataContext4_ForReadOnly).GetMethod("get_Password", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance)))
                Return Me.RewriteExpressionTree(lambda)
            End Function
            
            <DebuggerHiddenAttribute()>  _
            Public Function __Expr9Get() As System.Security.SecureString
                ' Returns the SecureString found at offset plus 4.
                Return Me.Password
            End Function
            
            ''' <summary>
            ''' Called by InvokeExpression for id 9.
            ''' </summary>
            Public Function ValueType___Expr9Get() As System.Security.SecureString
                Me.GetValueTypeValues()
                Return Me.__Expr9Get()
            End Function
            
            ''' <summary>
            ''' Same checks as TypedDataContext4.Validate on the read-only chain: at least five
            ''' references, Username as String at offset plus 3, Password as SecureString at offset
            ''' plus 4, then level 3.
            ''' </summary>
            Public Shared Shadows Function Validate(ByVal locationReferences As IList(Of LocationReference), ByVal validateLocationCount As Boolean, ByVal offset As Integer) As Boolean
                ' Fewer than five references returns False before any index is read.
                If (validateLocationCount _
                            AndAlso (locationReferences.Count < 5)) Then
                    Return false
                End If
                If validateLocationCount Then
                    ' Example: 9 references give offset 4, so Username must be index 7 and
                    ' Password index 8.
                    offset = (locationReferences.Count - 5)
                End If
                ' Written on every call that passes the length check.
                ' TypedDataContext4_ForReadOnly's constructors read this value when they compute
                ' the offset.
                expectedLocationsCount = 5
                ' The read-only chain checks the same names and types in the same slots as
                ' TypedDataContext4.Validate. The two must change together.
                If ((locationReferences((offset + 3)).Name <> "Username") _
                            OrElse (locationReferences((offset + 3)).Type IsNot GetType(String))) Then
                    Return false
                End If
                If ((locationReferences((offset + 4)).Name <> "Password") _
                            OrElse (locationReferences((offset + 4)).Type IsNot GetType(System.Security.SecureString))) Then
                    Return false
                End If
                ' False keeps the offset, so level 3 checks WSSessionData at offset plus 2 in the
                ' same window.
                Return ElvoTix_Login_Expressions_TypedDataContext3_ForReadOnly.Validate(locationReferences, false, offset)
            End Function
        End Class
        
        <GeneratedCodeAttribute("UiPath.Workflow", "6.0.0.0"),  _
         EditorBrowsableAttribute(EditorBrowsableState.Never),  _
         BrowsableAttribute(false)>  _
        Private Class ElvoTix_Login_Expressions_TypedDataContext5
            Inherits ElvoTix_Login_Expressions.ElvoTix_Login_Expressions_TypedDataContext2
            
            ''' <summary>
            ''' Offset of context 5. It is forwarded to level 2 through SetLocationsOffset.
            ''' </summary>
            Private locationsOffset As Integer
            
            Private Shared expectedLocationsCount As Integer
            
            ''' <summary>
            ''' Passes False to level 2 and, when asked, subtracts 2 from the list length.
            ''' </summary>
            Public Sub New(ByVal locations As IList(Of LocationReference), ByVal activityContext As ActivityContext, ByVal computelocationsOffset As Boolean)
                MyBase.New(locations, activityContext, false)
                If computelocationsOffset Then
                    Me.SetLocationsOffset((locations.Count - expectedLocationsCount))
                End If
            End Sub
            
            ''' <summary>
            ''' Location-list form of the same rule.
            ''' </summary>
            Public Sub New(ByVal locations As IList(Of Location), ByVal computelocationsOffset As Boolean)
                MyBase.New(locations, false)
                If computelocationsOffset Then
                    Me.SetLocationsOffset((locations.Count - expectedLocationsCount))
                End If
            End Sub
            
            Public Sub New(ByVal locationReferences As IList(Of LocationReference))
                MyBase.New(locationReferences)
            End Sub
            
            Friend Shared Function GetCompiledDataContextCacheHelper(ByVal dataContextActivities As Object, ByVal activityContext As ActivityContext, ByVal compiledRoot As Activity, ByVal forImplementation As Boolean, ByVal compiledDataContextCount As Integer) As CompiledDataContext()
                Return CompiledDataContext.GetCompiledDataContextCache(dataContextActivities, activityContext, compiledRoot, forImplementation, compiledDataContextCount)
            End Function
            
            ''' <summary>
            ''' Stores and forwards, so that level 2's ____currentDirectory____ and level 1's
            ''' out_Browser read the same window.
            ''' </summary>
            Public Overrides Sub SetLocationsOffset(ByVal locationsOffsetValue As Integer)
                Me.locationsOffset = locationsOffsetValue
                MyBase.SetLocationsOffset(Me.locationsOffset)
            End Sub
            
            ''' <summary>
            ''' Context 5 adds no variable of its own. It expects the same two slots as context 2
            ''' and only re-derives the offset before deferring to it.
            ''' </summary>
            Public Shared Shadows Function Validate(ByVal locationReferences As IList(Of LocationReference), ByVal validateLocationCount As Boolean, ByVal offset As Integer) As Boolean
                ' Fewer than two references returns False before any index is read.
                If (validateLocationCount _
                            AndAlso (locationReferences.Count < 2)) Then
                    Return false
                End If
                If validateLocationCount Then
                    ' Example: three references give offset 1, so level 2 checks index 2 and level
                    ' 1 checks index 1.
                    offset = (locationReferences.Count - 2)
                End If
                ' Context 5 and context 2 store the same count of 2, since both cover the same two
                ' slots.
                expectedLocationsCount = 2
                ' Passing False keeps the offset just computed, so context 2 checks the last two
                ' references.
                Return ElvoTix_Login_Expressions_TypedDataContext2.Validate(locationReferences, false, offset)
            End Function
        End Class
        
        <GeneratedCodeAttribute("UiPath.Workflow", "6.0.0.0"),  _
         EditorBrowsableAttribute(EditorBrowsableState.Never),  _
         BrowsableAttribute(false)>  _
        Private Class ElvoTix_Login_Expressions_TypedDataContext5_ForReadOnly
            Inherits ElvoTix_Login_Expressions.ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly
            
            ''' <summary>
            ''' Offset of the read-only context 5. It is forwarded to the read-only level 2.
            ''' </summary>
            Private locationsOffset As Integer
            
            Private Shared expectedLocationsCount As Integer
            
            ''' <summary>
            ''' Passes False to the read-only level 2 and, when asked, subtracts 2 from the list
            ''' length.
            ''' </summary>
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
            
            Friend Shared Function GetCompiledDataContextCacheHelper(ByVal dataContextActivities As Object, ByVal activityContext As ActivityContext, ByVal compiledRoot As Activity, ByVal forImplementation As Boolean, ByVal compiledDataContextCount As Integer) As CompiledDataContext()
                Return CompiledDataContext.GetCompiledDataContextCache(dataContextActivities, activityContext, compiledRoot, forImplementation, compiledDataContextCount)
            End Function
            
            ''' <summary>
            ''' Stores and forwards, so that the read-only ____currentDirectory____ and out_Browser
            ''' share the offset.
            ''' </summary>
            Public Overrides Sub SetLocationsOffset(ByVal locationsOffsetValue As Integer)
                Me.locationsOffset = locationsOffsetValue
                MyBase.SetLocationsOffset(Me.locationsOffset)
            End Sub
            
            ''' <summary>
            ''' The read-only context 5 behaves the same way: two slots, and the check is deferred
            ''' to context 2_ForReadOnly.
            ''' </summary>
            Public Shared Shadows Function Validate(ByVal locationReferences As IList(Of LocationReference), ByVal validateLocationCount As Boolean, ByVal offset As Integer) As Boolean
                ' Fewer than two references returns False before any index is read.
                If (validateLocationCount _
                            AndAlso (locationReferences.Count < 2)) Then
                    Return false
                End If
                If validateLocationCount Then
                    ' Example: two references give offset 0, so ____currentDirectory____ must be
                    ' index 1 and out_Browser index 0.
                    offset = (locationReferences.Count - 2)
                End If
                ' Written on every call that passes the length check, with the same value as the
                ' read-only level 2.
                expectedLocationsCount = 2
                ' False keeps the offset just computed, so the read-only level 2 checks the last
                ' two references.
                Return ElvoTix_Login_Expressions_TypedDataContext2_ForReadOnly.Validate(locationReferences, false, offset)
            End Function
        End Class
    End Class
End Namespace
