Imports System.Runtime.InteropServices
Imports System.IO

Public Enum Sounds As Integer
  None = 0

  ''' <summary>
  ''' Members after None take implicit values, Cash = 1 through Warning = 13. Inserting a member
  ''' renumbers every member after it.
  ''' </summary>
  Cash
  Information
  Explosion
  Glass
  Chimes
  Err
  Mail
  Question
  RingIn
  RingOut
  TrippleBeep
  Xylophone
  Warning
End Enum

''' <summary>
''' Simplifies multimedia assignments.
''' </summary>
Public Class SoundStorage

#Region "IO"

  ''' <summary>
  ''' Gets the sound data in the form of a byte array.
  ''' </summary>
  ''' <param name="Sound">Type of sound to get.</param>
  ''' <returns>Byte array</returns>
  Public Shared Function GetSound(ByVal Sound As Sounds) As Byte()
    'Selects a filename according to which sound.
    Dim FileName As String = ""
    Select Case Sound
      ' None yields Nothing without touching resources. Play rejects Nothing, so Play(Sounds.None)
      ' ends in the exception thrown there.
      Case Sounds.None
        Return Nothing
      Case Sounds.Cash
        FileName = "Cash.wav"
      ' Several members read files with other names: Chimes reads Chime.wav, Err reads Chord.wav,
      ' Information reads Ding.wav and Warning reads Wrn.wav. Keep these in line with the embedded
      ' files.
      Case Sounds.Chimes
        FileName = "Chime.wav"
      Case Sounds.Err
        FileName = "Chord.wav"
      Case Sounds.Explosion
        FileName = "Explosion.wav"
      Case Sounds.Glass
        FileName = "Glass.wav"
      Case Sounds.Information
        FileName = "Ding.wav"
      Case Sounds.Mail
        FileName = "Mail.wav"
      Case Sounds.Question
        FileName = "Question.wav"
      Case Sounds.RingIn
        FileName = "Ringin.wav"
      Case Sounds.RingOut
        FileName = "Ringout.wav"
      Case Sounds.TrippleBeep
        FileName = "TrippleBeep.wav"
      Case Sounds.Warning
        FileName = "Wrn.wav"
      Case Sounds.Xylophone
        FileName = "Xylophone.wav"
    End Select
    'Gets sound data.
    Using reader As New BinaryReader(RetrieveStream(FileName))
      ' The whole wave image is read into one array because PlaySound is handed the bytes
      ' themselves, not a file name.
      Return reader.ReadBytes(CInt(reader.BaseStream.Length))
    End Using
  End Function

  ''' <summary>
  ''' Returns a stream containing the sound data.
  ''' </summary>
  Private Shared Function RetrieveStream(ByVal FileName As String) As Stream
    Dim Assem As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly
    Return Assem.GetManifestResourceStream(Assem.GetName.Name & "." & FileName)
  End Function

#End Region

End Class

''' <summary>
''' Plays a given sound file.
''' </summary>
Public Class SoundPlayer

#Region "Declares"

  ''' <summary>
  ''' Plays a sound from a given byte stream.
  ''' </summary>
  ''' <param name="szSound">Byte array containing sound.</param>
  ''' <param name="hMod">Module handle.</param>
  ''' <param name="flags">Flags for sound play</param>
  ''' <remarks>Flag 5 = Asynchronous and using a byte stream. Do not modify this value.</remarks>
  <DllImport("CoreDll.dll", EntryPoint:="PlaySound", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)> _
  Private Shared Function WCE_PlaySoundBytes(ByVal szSound As Byte(), ByVal hMod As IntPtr, ByVal flags As Integer) As Integer
  End Function

#End Region

#Region "Methods"

  ' Keeps the buffer of the sound last handed to PlaySound pinned while it may still be playing.
  Private Shared PlayingHandle As GCHandle
  Private Shared ReadOnly PlayingLock As New Object()

  ''' <summary>
  ''' Plays a sound from a given byte array.
  ''' </summary>
  ''' <param name="Sound">Sound to be played.</param>
  ''' <remarks>Make sure, that the given byte array contains multimedia data of wave or mpeg form.</remarks>
  Public Overloads Shared Sub Play(ByVal Sound As Byte())
    If Sound Is Nothing Then Throw New System.NullReferenceException("Sound data cannot be of Null reference")
    Try
      ' Flags 5 are SND_ASYNC (1) plus SND_MEMORY (4). szSound holds the complete wave image, and
      ' the call returns before playback ends, so the array stays pinned until the next sound replaces it.
      SyncLock PlayingLock
        Dim handle As GCHandle = GCHandle.Alloc(Sound, GCHandleType.Pinned)
        Try
          WCE_PlaySoundBytes(Sound, IntPtr.Zero, 5)
        Finally
          If PlayingHandle.IsAllocated Then PlayingHandle.Free()
          PlayingHandle = handle
        End Try
      End SyncLock
    Catch ex As Exception
    End Try
  End Sub

  ''' <summary>
  ''' Plays a benefical value of sound.
  ''' </summary>
  ''' <param name="Sound">Sound from Sounds Enum.</param>
  Public Overloads Shared Sub Play(ByVal Sound As Sounds)
    ' Each call loads the file again; nothing is cached.
    Play(SoundStorage.GetSound(Sound))
  End Sub

#End Region

End Class
