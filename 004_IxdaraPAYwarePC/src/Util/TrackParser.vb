Imports System.text
Namespace Util
''' <summary>
''' Splits raw swipe text into track 1 and track 2 fields. ParseTracks fills every field, and the
''' read-only properties only report the results of the latest call.
''' </summary>
Public Class TrackParser

    ''' <summary>
    ''' This is the ASCII file-separator control character. Input may use it between tracks, and the
    ''' parser falls back on it when a track has no sentinel.
    ''' </summary>
    Protected Const FS As String = ChrW(&H1C)
    Private Const BEGIN_TRACK1a As String = "%B"
    Private Const BEGIN_TRACK1b As String = "B"
    Private Const DELIMIT_TRACK1 As String = "^"
    Private Const BEGIN_TRACK2 As String = ";"
    Private Const DELIMIT_TRACK2 As String = "="
    Private Const END_TRACK As String = "?"

    ''' <summary>
    ''' Holds the raw input. A bare numeric track 2 has its separators removed here.
    ''' </summary>
    Private _tracks As String = ""
    ''' <summary>
    ''' Has no public property. HasStandardTrack1 becomes true only when a "%B" or leading "B" start
    ''' is also found.
    ''' </summary>
    Private _hasTrack1 As Boolean = False
    Private _hasStandardTrack1 As Boolean = False
    Private _hasTrack2 As Boolean = False
    Private _track1 As String = ""
    Private _track1Card As String = ""
    Private _track1Cardholder As String = ""
    Private _track1Expiry As String = ""
    Private _track2 As String = ""
    Private _track2Card As String = ""
    Private _track2Expiry As String = ""

    Public ReadOnly Property HasStandardTrack1() As Boolean
        Get
            Return _hasStandardTrack1
        End Get
    End Property

    Public ReadOnly Property Track1() As String
        Get
            Return _track1
        End Get
    End Property

    Public ReadOnly Property Track1Card() As String
        Get
            Return _track1Card
        End Get
    End Property

    Public ReadOnly Property Track1Cardholder() As String
        Get
            Return _track1Cardholder
        End Get
    End Property

    Public ReadOnly Property Track1Expiry() As String
        Get
            Return _track1Expiry
        End Get
    End Property

    Public ReadOnly Property HasTrack2() As Boolean
        Get
            Return _hasTrack2
        End Get
    End Property

    Public ReadOnly Property Track2() As String
        Get
            Return _track2
        End Get
    End Property

    Public ReadOnly Property Track2Card() As String
        Get
            Return _track2Card
        End Get
    End Property

    Public ReadOnly Property Track2Expiry() As String
        Get
            Return _track2Expiry
        End Get
    End Property

    Public Sub ParseTracks(ByVal t As String, ByVal processor As String)
        Dim d As Char
        Dim counter As Integer = 0
        Dim track1Begin As Integer = 0
        Dim track2Begin As Integer = 0
        Dim track1End As Integer
        Dim track1Delim As Integer = -1
        Dim track2Delim As Integer = -1
        Dim track2Begin2 As Integer = -1
        Dim track2End As Integer = -1
        Dim sb As StringBuilder
        Dim newTrack As String
        Dim track2Card As String

        ' Every field is reset, so a failed or partial parse never leaves values from an earlier
        ' swipe.
        _hasTrack1 = False
        _hasStandardTrack1 = False
        _hasTrack2 = False
        _track1 = ""
        _track1Card = ""
        _track1Cardholder = ""
        _track1Expiry = ""
        _track2 = ""
        _track2Card = ""
        _track2Expiry = ""

        _tracks = t

        track1Delim = _tracks.IndexOf(DELIMIT_TRACK1)
        track2Delim = _tracks.IndexOf(DELIMIT_TRACK2)
        track2Begin2 = _tracks.IndexOf(BEGIN_TRACK2)
        track2End = _tracks.IndexOf(END_TRACK)

        ' The check is "> 0", so a caret in the very first position does not count as track 1.
        If track1Delim > 0 Then
            _hasTrack1 = True
        End If

        ' Track 2 is recognised by an "=" past position 0, or by a ";" that comes before a "?".
        If track2Delim > 0 OrElse (track2Begin2 > -1 And track2End > -1 And track2End > track2Begin2) Then
            _hasTrack2 = True
        Else
            ' Otherwise an all-digit input under 23 characters, once separators are removed, is
            ' taken as a bare track 2. For example, "12345678" followed by FS is stored as
            ' "12345678".
            If (IsNumeric(_tracks.Replace(FS, "")) And _tracks.Length < 23) Then
                _hasTrack2 = True
                _tracks = _tracks.Replace(FS, "")
            End If
        End If

        If Not (_hasTrack1) AndAlso Not (_hasTrack2) Then
            Throw New Exception("Error reading track data.  Please re-try swipe.")
        End If

        If _hasTrack1 Then
            ' The search runs backward from the first caret for "%B". Adding one skips the "%", so
            ' the track 1 text starts at "B".
            track1Begin = _tracks.ToUpper().LastIndexOf(BEGIN_TRACK1a, track1Delim)
            If track1Begin < 0 Then
                If _tracks.ToUpper.StartsWith(BEGIN_TRACK1b) Then
                    _hasStandardTrack1 = True
                    track1Begin = 0
                End If
            Else
                _hasStandardTrack1 = True
                track1Begin += 1
            End If
            If _hasStandardTrack1 Then
                ' Track 1 ends at the first "?", or at the end of the input if there is none.
                track1End = _tracks.IndexOf(END_TRACK)
                If track1End < 0 Then
                    track1End = _tracks.Length
                End If
                _track1 = _tracks.Substring(track1Begin, track1End - track1Begin)
                sb = New StringBuilder()
                d = Convert.ToChar(" ")
                track1Begin = 0
                track1Delim = _track1.IndexOf(DELIMIT_TRACK1)
                ' Spaces are dropped only up to and including the first caret, so the card number
                ' loses its spaces but the cardholder name keeps its own.
                For counter = 0 To track1Delim
                    d = _track1(counter)
                    If d <> " " Then
                        sb.Append(d)
                    End If
                Next
                sb.Append(_track1.Substring(track1Delim + 1))
                _track1 = sb.ToString
                ' Given "B4111 1111^DOE/J^2512...", the stripped text is
                ' "B41111111^DOE/J^2512...". That yields the card "41111111", the cardholder
                ' "DOE/J" and the expiry "2512", which is the four characters after the last
                ' caret.
                _track1Card = _track1.Substring(1, _track1.IndexOf(DELIMIT_TRACK1) - 1)
                track1Begin = _track1.IndexOf(DELIMIT_TRACK1) + 1
                track1Delim = _track1.LastIndexOf(DELIMIT_TRACK1)
                _track1Cardholder = _track1.Substring(track1Begin, track1Delim - track1Begin).Trim
                track1Begin = track1Delim + 1
                _track1Expiry = _track1.Substring(track1Begin, 4)
            End If
        End If

        If HasTrack2 Then
            If _hasTrack1 Then
                ' Looks for the last ";" before the "=". Adding one skips the ";" itself.
                track2Begin = _tracks.LastIndexOf(BEGIN_TRACK2, track2Delim)
                If track2Begin < 0 Then
                    ' If there is no ";", the scan starts at the separator and moves forward to
                    ' the first digit.
                    track2Begin = _tracks.IndexOf(FS)
                    Do Until Char.IsDigit(_tracks(track2Begin))
                        track2Begin += 1
                    Loop
                Else
                    track2Begin += 1
                End If
            Else
                ' Without track 1, track 2 starts at the first digit of the input.
                track2Begin = 0
                Do Until Char.IsDigit(_tracks(track2Begin))
                    track2Begin += 1
                Loop
            End If
            If track2Delim > 0 Then
                track2End = _tracks.IndexOf(END_TRACK, track2Delim)
                If track2End < 0 Then
                    track2End = _tracks.IndexOf(FS)
                End If
                ' Track 2 runs to the end of the input, so it can carry a trailing "?". Only the
                ' text up to "=" and the four characters after the last "=" are used from it.
                _track2 = _tracks.Substring(track2Begin)
            Else
                If track2Begin > 0 Then
                    _track2 = _tracks.Substring(track2Begin - 1)
                Else
                    _track2 = _tracks
                End If
            End If

            ' The processor name is compared case-insensitively.
            If (processor.ToUpper() = "SVDOT") AndAlso _track2.IndexOf(DELIMIT_TRACK2) > -1 Then
                Try
                    ' Builds a 16-character card from four pieces. The first is character 0, then
                    ' characters 2–3, of the 8 characters starting 13 past the "=". The third
                    ' piece is 9 characters from position 5 of the text before the "=". The last
                    ' is the final 4 of those 8 characters.
                    track2Card = _track2.Substring(_track2.IndexOf(DELIMIT_TRACK2) + 13, 8)
                    newTrack = _track2.Substring(1, _track2.IndexOf(DELIMIT_TRACK2) - 2)
                    _track2Card = track2Card.Substring(0, 1) & track2Card.Substring(2, 2) & newTrack.Substring(5, 9) & track2Card.Substring(track2Card.Length - 4, 4)
                    track2Begin = _track2.LastIndexOf(DELIMIT_TRACK2) + 1
                    _track2Expiry = _track2.Substring(track2Begin, 4)
                Catch ex As Exception
                    _track2Card = _track2.Substring(0, _track2.IndexOf(DELIMIT_TRACK2))
                End Try
            ElseIf (processor.ToUpper() = "BPS") AndAlso _track2.IndexOf(DELIMIT_TRACK2) > -1 Then
                ' Only input whose first six characters match this value gets the rebuilt card and
                ' the fixed expiry "4912". Other input is split simply at the "=".
                Dim BIN As String = _track2.Substring(0, 6)
                If (BIN = "601056") Then
                    Try
                        track2Card = _track2.Substring(_track2.IndexOf(DELIMIT_TRACK2) + 13, 8)
                        newTrack = _track2.Substring(1, _track2.IndexOf(DELIMIT_TRACK2) - 2)
                        _track2Card = track2Card.Substring(0, 1) & track2Card.Substring(2, 2) & newTrack.Substring(5, 9) & track2Card.Substring(track2Card.Length - 4, 4)
                        track2Begin = _track2.LastIndexOf(DELIMIT_TRACK2) + 1
                        _track2Expiry = "4912"
                    Catch ex As Exception
                        _track2Card = _track2.Substring(0, _track2.IndexOf(DELIMIT_TRACK2))
                    End Try
                Else
                    _track2Card = _track2.Substring(0, _track2.IndexOf(DELIMIT_TRACK2))
                    track2Begin = _track2.LastIndexOf(DELIMIT_TRACK2) + 1
                    _track2Expiry = _track2.Substring(track2Begin, 4)
                End If
            Else
                ''Verix PPT tracks may not begin with ';' or contain any 'DELIMIT_TRACK2'
                If _track2.IndexOf(DELIMIT_TRACK2) = -1 Then
                    ' With no "=", the whole track minus any ";" and "?" becomes the card, and the
                    ' expiry is fixed at "4912".
                    _track2Card = _track2.Replace(BEGIN_TRACK2, "")
                    _track2Card = _track2Card.Replace(END_TRACK, "")
                    _track2Expiry = "4912"
                Else
                    ' The card is everything before the first "=". The expiry is the four
                    ' characters after the last "=".
                    _track2Card = _track2.Substring(0, _track2.IndexOf(DELIMIT_TRACK2))
                    track2Begin = _track2.LastIndexOf(DELIMIT_TRACK2) + 1
                    _track2Expiry = _track2.Substring(track2Begin, 4)
                End If
            End If
        End If
    End Sub
End Class
End Namespace
