' Holds a password policy as six integer limits that travel as data contract members. The full
' constructor checks those limits once, GetDescription renders them as user-facing text, and
' IsPasswordFormatValid tests a candidate password against them. The parameterless constructor
' sets nothing, so a deserialized or default-built policy keeps whatever values it was given,
' zeros by default. The age and history limits only appear in the description text; the format
' check does not use them.
Imports System.Runtime.Serialization
Imports System.Text

Namespace SystemServices.Security.UserManagement

    <DataContract()> Public NotInheritable Class PasswordPolicy
        ''' <summary>
        ''' Characters counted as special by IsPasswordFormatValid and listed in the description;
        ''' the doubled quote is a single quote character, and the space between = and [ counts as
        ''' special too.
        ''' </summary>
        Public Const SPECIAL_CHARS As String = "~!@#$%^*()_+`-= []\{}|;':"",./?"

#Region " Private Members "
        Private _minLength As Integer
        Private _maxAge As Integer
        Private _lastPasswords As Integer
        Private _minCaps As Integer
        Private _minNumbers As Integer
        Private _minSpecialChars As Integer
#End Region


        ''' <summary>
        ''' The misspelled property name is also the serialized member name, so renaming it changes
        ''' the data contract seen by other parties.
        ''' </summary>
        <DataMember()> Public Property MinumumLength() As Integer
            Get
                Return Me._minLength
            End Get
            Set(ByVal value As Integer)
                Me._minLength = value
            End Set
        End Property
        <DataMember()> Public Property MaximumAge() As Integer
            Get
                Return Me._maxAge
            End Get
            Set(ByVal value As Integer)
                Me._maxAge = value
            End Set
        End Property
        <DataMember()> Public Property LastPasswords() As Integer
            Get
                Return Me._lastPasswords
            End Get
            Set(ByVal value As Integer)
                Me._lastPasswords = value
            End Set
        End Property
        <DataMember()> Public Property MinimumCapitalLetters() As Integer
            Get
                Return Me._minCaps
            End Get
            Set(ByVal value As Integer)
                Me._minCaps = value
            End Set
        End Property
        <DataMember()> Public Property MinimumNumbers() As Integer
            Get
                Return Me._minNumbers
            End Get
            Set(ByVal value As Integer)
                Me._minNumbers = value
            End Set
        End Property
        <DataMember()> Public Property MinimumSpecialCharacters() As Integer
            Get
                Return Me._minSpecialChars
            End Get
            Set(ByVal value As Integer)
                Me._minSpecialChars = value
            End Set
        End Property

#Region " Constructors "
        Public Sub New()
        End Sub
        ''' <summary>
        ''' Checks run in order and the first failure throws, so the fields are assigned only once
        ''' every limit holds.
        ''' </summary>
        Public Sub New(ByVal maxAge As Integer, ByVal lastPasswords As Integer, ByVal minLength As Integer, ByVal minCaps As Integer, ByVal minNumbers As Integer, ByVal minSpecialChars As Integer)
            'The password Policy should be valid
            If (maxAge < 1 OrElse maxAge > 365) Then
                Throw New ArgumentOutOfRangeException("Maximum password age should be between 1 and 365 days.")
            End If
            If (lastPasswords < 1) Then
                Throw New ArgumentOutOfRangeException("Last Passwords must be at least 1.")
            End If
            If (minLength < 7) Then
                Throw New ArgumentOutOfRangeException("Password Length should be at least 7 characters.")
            End If
            If minCaps < 0 Then
                Throw New ArgumentOutOfRangeException("Minimum number of capital letters cannot be less than 0.")
            End If
            If minNumbers < 0 Then
                Throw New ArgumentOutOfRangeException("Minimum number of numbers cannot be less than 0.")
            End If
            If minSpecialChars < 0 Then
                Throw New ArgumentOutOfRangeException("Minimum number of special characters cannot be less than 0.")
            End If
            ' Example: minLength 8 with 3 capitals, 3 numbers and 3 specials sums to 9 and throws,
            ' while minLength 7 with 2, 2 and 3 sums to 7 and passes.
            If (minCaps + minNumbers + minSpecialChars) > minLength Then
                Throw New ArgumentOutOfRangeException("Minimum length must be large enough to include all other character minimums.")
            End If

            Me._maxAge = maxAge
            Me._lastPasswords = lastPasswords
            Me._minLength = minLength
            Me._minCaps = minCaps
            Me._minNumbers = minNumbers
            Me._minSpecialChars = minSpecialChars
        End Sub
#End Region

        ''' <summary>
        ''' Each rule begins with a newline and a dash; the length, history and age lines are always
        ''' written, the other three only when their minimum is above zero. Singular wording is used
        ''' only for exactly 1, so a default-built policy reads as 0 characters, 0 passwords and 0
        ''' days.
        ''' </summary>
        Public Function GetDescription() As String
            Dim rtn As New StringBuilder
            rtn.Append("Passwords should: ")

            rtn.AppendFormat("{1}- be at least {0} characters in length", Me._minLength, Environment.NewLine)
            If Me._minCaps > 0 Then
                rtn.AppendFormat("{1}- contain at least {0} capital letter(s)", Me._minCaps, Environment.NewLine)
            End If
            If Me._minNumbers > 0 Then
                rtn.AppendFormat("{1}- contain at least {0} number(s)", Me._minNumbers, Environment.NewLine)
            End If
            If Me._minSpecialChars > 0 Then
                rtn.AppendFormat("{2}- contain at least {0} special character(s) (such as {1})", Me._minSpecialChars, SPECIAL_CHARS, Environment.NewLine)
            End If
            If Me._lastPasswords = 1 Then
                rtn.AppendFormat("{0}- not be the same as your previous password", Environment.NewLine)
            Else
                rtn.AppendFormat("{1}- not be the same as your previous {0} passwords", Me._lastPasswords, Environment.NewLine)
            End If
            If Me._maxAge = 1 Then
                rtn.AppendFormat("{0}- and be changed every day,", Environment.NewLine)
            Else
                rtn.AppendFormat("{1}- and be changed at least every {0} days.", Me._maxAge, Environment.NewLine)
            End If
            ' This fixed default password is also rejected in IsPasswordFormatValid, so the two
            ' literals must change together.
            rtn.AppendFormat("{0}- must not be Test123% (the initial default password).", Environment.NewLine)
            Return rtn.ToString
        End Function

        ''' <summary>
        ''' The default, forbidden character and length checks always run; each counting check runs
        ''' only while ok is still True, so a failed earlier rule skips the loops. A Nothing
        ''' password passes the equality test but fails at Contains with a NullReferenceException.
        ''' </summary>
        Public Function IsPasswordFormatValid(ByVal password As String) As Boolean
            Dim ok As Boolean = True

            'password cannot be default
            If password = "Test123%" Then
                ok = False
            End If

            If password.Contains("&") OrElse password.Contains("<") OrElse password.Contains(">") Then
                ok = False
            End If

            'password length must be >= min
            If password.Length < _minLength Then
                ok = False
            End If

            'password must contain minimum amount of capital letters
            If ok AndAlso _minCaps > 0 Then
                Dim numCaps As Integer = 0
                For Each c As Char In password
                    ' Char.IsUpper counts any Unicode uppercase letter, not only A to Z.
                    If Char.IsUpper(c) Then numCaps += 1
                Next
                If numCaps < _minCaps Then
                    ok = False
                End If
            End If

            'password must contain minimum amount of numbers
            If ok AndAlso _minNumbers > 0 Then
                Dim numNum As Integer = 0
                For Each c As Char In password
                    ' Char.IsNumber also accepts Unicode numeric characters such as superscripts
                    ' and fractions, not only decimal digits.
                    If Char.IsNumber(c) Then numNum += 1
                Next
                If numNum < _minNumbers Then
                    ok = False
                End If
            End If

            'password must contain minimum amount of special characters
            If ok AndAlso _minSpecialChars > 0 Then
                Dim numSpec As Integer = 0
                For Each c As Char In password
                    ' Every occurrence counts, so with a minimum of 2 the password Abcdefg1!! has
                    ' 2 specials and passes this rule.
                    If SPECIAL_CHARS.IndexOf(c) > -1 Then numSpec += 1
                Next
                If numSpec < _minSpecialChars Then
                    ok = False
                End If
            End If

            Return ok
        End Function
    End Class
End Namespace
