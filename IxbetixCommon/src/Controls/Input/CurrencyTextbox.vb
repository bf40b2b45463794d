' A text box that holds a Double, shown formatted as currency while unfocused and as raw number
' text while being edited. Enter swaps in the raw text. Leave parses it back, then either stores
' and formats the value or reports an error. Errors are reported through the ErrorProvider and the
' two events, and focus is pulled back to the box. _value and _isValid carry state between Enter
' and Leave, and _justEntered links focus with the next mouse click.
Imports System.ComponentModel

Namespace Controls.Input
Public Class CurrencyTextbox
    Inherits System.Windows.Forms.TextBox

    Public Event InvalidInput(ByVal sender As Object, ByVal e As EventArgs)
    Public Event NegativeNotAllowed(ByVal sender As Object, ByVal e As EventArgs)

#Region "Member Variables"

    ''' <summary>
    ''' Shows the error icon beside this box; it is cleared on every Leave and whenever DoubleValue
    ''' is set.
    ''' </summary>
    Private WithEvents _err As New System.Windows.Forms.ErrorProvider
    ''' <summary>
    ''' Set when focus arrives and consumed by the first MouseDown, so the click that gave focus
    ''' re-selects the text instead of placing a caret.
    ''' </summary>
    Private _justEntered As Boolean = False
    Private _invalidInputText As String = "Invalid Input"
    Private _negativeNotAllowedText As String = "Negative values not allowed"
    ''' <summary>
    ''' True means the text shows the formatted _value; only a successful Leave or setting
    ''' DoubleValue makes it True again.
    ''' </summary>
    Private _isValid As Boolean = True
    Private _value As Double = 0

    ''' <summary>
    ''' Declared without a type, so it holds an Object; AllowNegative reads it back through CBool.
    ''' </summary>
    Private _allowNegative = False

#End Region


#Region "Properties"

    ' return the error provider being used
    ReadOnly Property ErrorProvider() As ErrorProvider
        Get
            Return _err
        End Get
    End Property

    ' return the property used for the invalid input error message
    Property InvalidInpudText() As String
        Get
            Return _invalidInputText
        End Get
        Set(ByVal Value As String)
            ' A Nothing value is ignored and the old message kept; an empty string is accepted and
            ' suppresses the error icon.
            If Not Value Is Nothing Then
                _invalidInputText = Value
            End If
        End Set
    End Property

    ' return the property used for the negative not allowed error message
    Property NegativeNotAllowedText() As String
        Get
            Return _negativeNotAllowedText
        End Get
        Set(ByVal Value As String)
            If Not Value Is Nothing Then
                _negativeNotAllowedText = Value
            End If
        End Set
    End Property

    ' return true if the input is valid
    ReadOnly Property IsValid() As Boolean
        Get
            Return _isValid
        End Get
    End Property


    ' get/set the double value of the textbox
    Property DoubleValue() As Double
        Get
            Return _value
        End Get
        Set(ByVal Value As Double)
            ' Setting the value in code counts as valid input and clears any error shown.
            _value = Value
            Me.Text = FormatCurrency(value)
            _isValid = True
            _err.Clear()
        End Set
    End Property

    ' allow/disallow negative input
    Property AllowNegative() As Boolean
        Get
            Return CBool(_allowNegative)
        End Get
        Set(ByVal Value As Boolean)
            _allowNegative = Value
            ' Turning negatives off clamps a stored negative to zero; for example -5 becomes 0 and
            ' is shown formatted.
            If Not Value And _value < 0 Then
                _value = 0
                Me.Text = FormatCurrency(0)
            End If
        End Set
    End Property
#End Region


#Region "Textbox Events"
    Private Sub CurrencyTextbox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        ' After a failed Leave, _isValid stays False, so re-entering keeps the user's bad text for
        ' correction instead of overwriting it.
        If _isValid Then
            _isValid = False
            Me.Text = _value.ToString
        End If
    End Sub
    Private Sub CurrencyTextbox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        _err.Clear()

        Dim val As Double
        ' VB "And" does not short-circuit, so TryParse runs even on empty text; empty or
        ' unparsable text takes the invalid branch.
        If Me.Text.Length > 0 And Double.TryParse(Me.Text, val) Then

            ' A rejected negative sets _value to 0 but leaves the typed text and _isValid False.
            If val < 0 And _allowNegative = False Then
                _value = 0
                OnNegativeNotAllowed()
            Else
                _value = val
                Me.Text = FormatCurrency(_value)
                _isValid = True
            End If
        Else
            _value = 0
            OnInvalidInput()
        End If
    End Sub

    Private Sub CurrencyTextbox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus
        DoSelectAll()
    End Sub
    Private Sub CurrencyTextbox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        If _justEntered Then
            DoSelectAll()
            _justEntered = False
        End If
    End Sub

    ' selects everything in this textbox
    ' and notes that this textbox just got the focus
    Private Sub DoSelectAll()
        _justEntered = True
        Me.SelectAll()
    End Sub

    ' show an error message and raise the InvalidInput event
    Private Sub OnInvalidInput()
        ' move focus to this textbox
        Me.Focus()
        Me.DoSelectAll()

        If _invalidInputText.Length > 0 Then
            _err.SetError(Me, _invalidInputText)
        End If

        RaiseEvent InvalidInput(Me, New EventArgs)

    End Sub

    ' show an error message and raise the NegativeNotAllowed event
    Private Sub OnNegativeNotAllowed()
        Me.Focus()
        Me.DoSelectAll()

        If _negativeNotAllowedText.Length > 0 Then
            _err.SetError(Me, _negativeNotAllowedText)
        End If

        RaiseEvent NegativeNotAllowed(Me, New EventArgs)
    End Sub

#End Region

End Class

End Namespace
