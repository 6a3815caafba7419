''' <summary>
''' Turns a member of the Icons enumeration into a System.Drawing.Icon built from an icon file
''' embedded in the executing assembly. GetIcon maps the member to a resource file name and returns
''' Nothing when no name is chosen. Otherwise it asks RetrieveStream for the embedded stream and
''' builds a square icon of the requested size from it. Callers pass only the enumeration member
''' and, if they like, a pixel size, which defaults to 32.
''' </summary>
Public Enum Icons As Integer
  None = 0

  BinEmpty = 1
  BinFull = 2
  Briefcase = 3
  Camera = 4
  Cartoteque = 5
  Clock = 6
  Computer = 7
  Configuration = 8
  Critical = 9
  Done = 10
  Find = 11
  Floppy = 12
  FlyArround = 13
  Folder = 14
  Hdd = 15
  Chip = 16
  Inbox = 17
  Information = 18
  Internet = 19
  Login = 20
  Movie = 21
  Network = 22
  NotepadBlock = 23
  NotepadEmpty = 24
  NotepadList = 25
  NotepadWriting = 26
  Office = 27
  Paint = 28
  Part = 29
  Power = 30
  Printer = 31
  Question = 32
  Satelite = 33
  Scanner = 34
  Sharing = 35
  ShutDown = 36
  Sound = 37
  User = 38
  Warning = 39
  Windows = 40
End Enum

''' <summary>
''' Provides just what it says ;-)
''' </summary>
Public Class IconStorage

#Region "IO"

  ''' <summary>
  ''' Gets the icon data in the form of an Icon.
  ''' </summary>
  ''' <param name="Icon">Icon you want to retrieve.</param>
  ''' <param name="Size">Size of icon to return (in pixels)</param>
  ''' <returns>Icon</returns>
  Public Shared Function GetIcon(ByVal Icon As Icons, Optional ByVal Size As Integer = 32) As Icon
    'Selects a filename according to which icon.
    Dim FileName As String = ""
    ' Each member maps to a file of the same name except FlyArround, whose resource is
    ' FlyAround.ico. A member that is added, or a resource that is renamed, must be matched here,
    ' or GetIcon returns Nothing for it.
    Select Case Icon
      Case Icons.BinEmpty
        FileName = "BinEmpty.ico"
      Case Icons.BinFull
        FileName = "BinFull.ico"
      Case Icons.Briefcase
        FileName = "Briefcase.ico"
      Case Icons.Camera
        FileName = "Camera.ico"
      Case Icons.Cartoteque
        FileName = "Cartoteque.ico"
      Case Icons.Clock
        FileName = "Clock.ico"
      Case Icons.Computer
        FileName = "Computer.ico"
      Case Icons.Configuration
        FileName = "Configuration.ico"
      Case Icons.Critical
        FileName = "Critical.ico"
      Case Icons.Done
        FileName = "Done.ico"
      Case Icons.Find
        FileName = "Find.ico"
      Case Icons.Floppy
        FileName = "Floppy.ico"
      Case Icons.FlyArround
        FileName = "FlyAround.ico"
      Case Icons.Folder
        FileName = "Folder.ico"
      Case Icons.Hdd
        FileName = "Hdd.ico"
      Case Icons.Chip
        FileName = "Chip.ico"
      Case Icons.Inbox
        FileName = "Inbox.ico"
      Case Icons.Information
        FileName = "Information.ico"
      Case Icons.Internet
        FileName = "Internet.ico"
      Case Icons.Login
        FileName = "Login.ico"
      Case Icons.Movie
        FileName = "Movie.ico"
      Case Icons.Network
        FileName = "Network.ico"
      Case Icons.NotepadBlock
        FileName = "NotepadBlock.ico"
      Case Icons.NotepadEmpty
        FileName = "NotepadEmpty.ico"
      Case Icons.NotepadList
        FileName = "NotepadList.ico"
      Case Icons.NotepadWriting
        FileName = "NotepadWriting.ico"
      Case Icons.Office
        FileName = "Office.ico"
      Case Icons.Paint
        FileName = "Paint.ico"
      Case Icons.Part
        FileName = "Part.ico"
      Case Icons.Power
        FileName = "Power.ico"
      Case Icons.Printer
        FileName = "Printer.ico"
      Case Icons.Question
        FileName = "Question.ico"
      Case Icons.Satelite
        FileName = "Satelite.ico"
      Case Icons.Scanner
        FileName = "Scanner.ico"
      Case Icons.Sharing
        FileName = "Sharing.ico"
      Case Icons.ShutDown
        FileName = "ShutDown.ico"
      Case Icons.Sound
        FileName = "Sound.ico"
      Case Icons.User
        FileName = "User.ico"
      Case Icons.Warning
        FileName = "Warning.ico"
      Case Icons.Windows
        FileName = "Windows.ico"
    End Select
    ' Icons.None, and any integer cast to Icons outside 1 to 40, leaves FileName empty, so the
    ' function returns Nothing without opening a stream.
    If FileName = "" Then Return Nothing
    'Returns an icon.
    Using IconStream As IO.Stream = RetrieveStream(FileName)
      ' Size is used for both width and height, so the icon is built from the image in the file
      ' closest to Size by Size. The Using block closes the stream when the function returns.
      Return New System.Drawing.Icon(IconStream, Size, Size)
    End Using
  End Function

  ''' <summary>
  ''' Returns a stream containing the data.
  ''' </summary>
  Private Shared Function RetrieveStream(ByVal FileName As String) As IO.Stream
    Dim Assem As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly
    ' The resource name is the assembly's simple name, a dot, then the file name, so the icon
    ' files must be embedded under that prefix. For Icons.Folder the name is the assembly name
    ' followed by .Folder.ico.
    Return Assem.GetManifestResourceStream(Assem.GetName.Name & "." & FileName)
  End Function

#End Region

End Class
