' Declares the handler delegates and completion arguments for the v40 asynchronous operations.
' Each argument class derives from v40CompletedEventArgs, which keeps the untyped results array
' handed over at completion along with the error, cancelled flag and user state. Each subclass
' constructor only forwards these, and each Result property casts one slot of that array to the
' operation's type. Every Result read first checks the error and cancelled state, so a handler has
' to look at Error or Cancelled before it reads Result.
Imports System.ComponentModel

Namespace Release40

    ''' <summary>
    ''' Delegates of v40's Completed events. The three operations without outputs (RegisterUse,
    ''' UpdateStatDetails, SendExceptionMail) raise a plain AsyncCompletedEventArgs.
    ''' </summary>
    Public Delegate Sub Authorize_v40CompletedEventHandler(ByVal sender As Object, ByVal e As Authorize_v40CompletedEventArgs)
    Public Delegate Sub CreateNewUserCompletedEventHandler(ByVal sender As Object, ByVal e As CreateNewUserCompletedEventArgs)
    Public Delegate Sub CreateNewUser2CompletedEventHandler(ByVal sender As Object, ByVal e As CreateNewUser2CompletedEventArgs)
    Public Delegate Sub SendEmailWithLostPasswordCompletedEventHandler(ByVal sender As Object, ByVal e As SendEmailWithLostPasswordCompletedEventArgs)
    Public Delegate Sub GetUpdateListCompletedEventHandler(ByVal sender As Object, ByVal e As GetUpdateListCompletedEventArgs)
    Public Delegate Sub RegisterUseCompletedEventHandler(ByVal sender As Object, ByVal e As AsyncCompletedEventArgs)
    Public Delegate Sub GetLanguageFilesListCompletedEventHandler(ByVal sender As Object, ByVal e As GetLanguageFilesListCompletedEventArgs)
    Public Delegate Sub ApplicationSearchCompletedEventHandler(ByVal sender As Object, ByVal e As ApplicationSearchCompletedEventArgs)
    Public Delegate Sub ApplicationDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As ApplicationDetailsCompletedEventArgs)
    Public Delegate Sub ApplicationListForSearchCompletedEventHandler(ByVal sender As Object, ByVal e As ApplicationListForSearchCompletedEventArgs)
    Public Delegate Sub SearchForImagesCompletedEventHandler(ByVal sender As Object, ByVal e As SearchForImagesCompletedEventArgs)
    Public Delegate Sub GetUpdateInformationCompletedEventHandler(ByVal sender As Object, ByVal e As GetUpdateInformationCompletedEventArgs)
    Public Delegate Sub UpdateStatDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As AsyncCompletedEventArgs)
    Public Delegate Sub SendExceptionMailCompletedEventHandler(ByVal sender As Object, ByVal e As AsyncCompletedEventArgs)

    ''' <summary>
    ''' Completion arguments holding the outputs of one async call in the order Invoke returns them:
    ''' the return value at index 0, then the ByRef outputs. Reading a result rethrows e.Error, and
    ''' fails on a cancelled call.
    ''' </summary>
    Public MustInherit Class v40CompletedEventArgs
        Inherits AsyncCompletedEventArgs

        ''' <summary>
        ''' Raw outputs in call order. The array is held by reference as passed in, and subclasses
        ''' can reach it only through GetResult, so they cannot skip the error check.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Because this is Friend, only code in this assembly can build these arguments. The
        ''' exception, cancelled and userState values go to AsyncCompletedEventArgs, which exposes
        ''' them as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Backs every Result property. It does no conversion, and each caller casts the slot it
        ''' reads.
        ''' </summary>
        Protected Function GetResult(ByVal index As Integer) As Object
            ' Throws a TargetInvocationException wrapping Error when Error is set, otherwise an
            ' InvalidOperationException when the call was cancelled. In either case the array is
            ' never read, so results may be Nothing for such calls.
            Me.RaiseExceptionIfNecessary()
            ' Reading an index past the end throws IndexOutOfRangeException, for example index 1
            ' of a one-element array.
            Return Me.results(index)
        End Function
    End Class

    ''' <summary>Result is the service's answer; Result1 the bytes it sent back as its Result output.</summary>
    Public Class Authorize_v40CompletedEventArgs
        Inherits v40CompletedEventArgs
        ''' <summary>
        ''' Adds nothing of its own; the index layout lives in the two properties below.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
        ''' <summary>
        ''' Left as Object, so the handler casts the return value itself.
        ''' </summary>
        Public ReadOnly Property Result() As Object
            Get
                Return GetResult(0)
            End Get
        End Property
        Public ReadOnly Property Result1() As Byte()
            Get
                ' A slot holding Nothing comes back as Nothing, while any value that is not a Byte
                ' array throws InvalidCastException.
                Return CType(GetResult(1), Byte())
            End Get
        End Property
    End Class

    Public Class CreateNewUserCompletedEventArgs
        Inherits v40CompletedEventArgs
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
        Public ReadOnly Property Result() As String
            Get
                ' CType to String converts rather than only casting. A Nothing slot gives Nothing,
                ' and other values follow VB's conversion rules or throw InvalidCastException.
                Return CType(GetResult(0), String)
            End Get
        End Property
    End Class

    Public Class CreateNewUser2CompletedEventArgs
        Inherits v40CompletedEventArgs
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
        Public ReadOnly Property Result() As String
            Get
                Return CType(GetResult(0), String)
            End Get
        End Property
    End Class

    Public Class SendEmailWithLostPasswordCompletedEventArgs
        Inherits v40CompletedEventArgs
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
        Public ReadOnly Property Result() As Boolean
            Get
                ' A Nothing slot gives False here instead of failing, because VB turns Nothing
                ' into a value type's default.
                Return CType(GetResult(0), Boolean)
            End Get
        End Property
    End Class

    Public Class GetUpdateListCompletedEventArgs
        Inherits v40CompletedEventArgs
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
        Public ReadOnly Property Result() As String
            Get
                Return CType(GetResult(0), String)
            End Get
        End Property
    End Class

    Public Class GetLanguageFilesListCompletedEventArgs
        Inherits v40CompletedEventArgs
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
        Public ReadOnly Property Result() As String()
            Get
                ' The whole array is cast at once, so a slot holding a different array type throws
                ' InvalidCastException.
                Return CType(GetResult(0), String())
            End Get
        End Property
    End Class

    Public Class ApplicationSearchCompletedEventArgs
        Inherits v40CompletedEventArgs
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
        Public ReadOnly Property Result() As String
            Get
                Return CType(GetResult(0), String)
            End Get
        End Property
    End Class

    Public Class ApplicationDetailsCompletedEventArgs
        Inherits v40CompletedEventArgs
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' The stored DataSet itself is returned, not a copy, so each read gives the same
                ' object and a handler's changes show in later reads.
                Return CType(GetResult(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Class ApplicationListForSearchCompletedEventArgs
        Inherits v40CompletedEventArgs
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Same shape as ApplicationDetails: slot 0 cast to a DataSet, returned by
                ' reference.
                Return CType(GetResult(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Class SearchForImagesCompletedEventArgs
        Inherits v40CompletedEventArgs
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' As with the other DataSet results, a Nothing slot comes back as Nothing, not as
                ' an empty DataSet.
                Return CType(GetResult(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    Public Class GetUpdateInformationCompletedEventArgs
        Inherits v40CompletedEventArgs
        Friend Sub New(ByVal results() As Object, ByVal exception As Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(results, exception, cancelled, userState)
        End Sub
        Public ReadOnly Property Result() As String
            Get
                ' Nothing is cached, so each read repeats the error and cancelled check and the
                ' cast.
                Return CType(GetResult(0), String)
            End Get
        End Property
    End Class

End Namespace
