' Restyles and refills Window1 whenever Window10COUNTRY0 changes value, working from the folder
' "Explorerpedia\Countries\<COUNTRY value>.png+". The handler sets the window title, then handles
' style.ini, ascent.ini and descent.ini one at a time: it reads each file's ASCII text into the
' back color of a fixed group of controls, or reads the same-named file under
' "Explorerpedia\Colors\Grayscale" when the country copy is missing. guide.txt supplies Label1's
' text and guide.bmp supplies Image1's picture, with fixed defaults when they are missing. Last,
' it lists the folder into FILES, counts the entries into FILEQ and gives each of OBJ1 to OBJ8 a
' randomly indexed entry. A PropertysSobyt record is opened at the start and closed with Zavershit
' at the end.
Imports System.Runtime.InteropServices, System.Threading


Partial Module CodeAlg
#Region " Window10COUNTRY0 "
  ''' <summary>
  ''' Every lookup goes through RunProj.GetObjFromUniqName by "Window.Object" name, and
  ''' Window1.COUNTRY is read again in each expression rather than cached, so all paths below follow
  ''' its current value.
  ''' </summary>
  Public Sub Window10COUNTRY0_Changedvalue(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Window10COUNTRY0.ChangedValue
    ' When RunProj.isINITIALIZATED is true the handler returns before the PropertysSobyt record
    ' exists, so no control is touched and Zavershit is not called.
    If RunProj.isINITIALIZATED Then Exit Sub
    ' The record is built from the sender object, the event args and the label "Changed value",
    ' and it stays open until Zavershit on the last line.
    Dim Sobyt As New PropertysSobyt(Window10COUNTRY0.MyObj, e, Nothing, "Changed value")
' From here on, a statement that raises is skipped and execution goes on to the next one, so a
' failed lookup or file read leaves that one property unchanged and the rest still run. If the
' condition of an If raises, execution resumes inside its Then branch.
On Error Resume Next
    RunProj.GetObjFromUniqName("_Useful objects._Interrupts").Props.Ignoreerrors()
    ' The title is the COUNTRY value plus a fixed suffix. For example, the value "Peru" gives
    ' "Peru - EXPLORER™ Country Guide".
    RunProj.GetObjFromUniqName("Window1.Window1").Props.Text = RunProj.GetObjFromUniqName("Window1.COUNTRY").Props.Value & " - EXPLORER™ Country Guide"
    ' Existfile's answer is upper-cased and compared with UCase("Yes"), so "Yes", "YES" and "yes"
    ' all count as present. For "Peru" the probed path is
    ' "Explorerpedia\Countries\Peru.png+\style.ini".
    If returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Existfile("Explorerpedia\Countries\" & RunProj.GetObjFromUniqName("Window1.COUNTRY").Props.Value & ".png+\style.ini")) = UCase("Yes")) Then
      ' The whole text of style.ini, read as ASCII, becomes the back color. The file is opened
      ' again for each of the nine controls in this branch, Image1 and OBJI1 to OBJI8.
      RunProj.GetObjFromUniqName("Window1.Image1").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Countries\" & RunProj.GetObjFromUniqName("Window1.COUNTRY").Props.Value & ".png+\style.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJI1").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Countries\" & RunProj.GetObjFromUniqName("Window1.COUNTRY").Props.Value & ".png+\style.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJI2").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Countries\" & RunProj.GetObjFromUniqName("Window1.COUNTRY").Props.Value & ".png+\style.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJI3").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Countries\" & RunProj.GetObjFromUniqName("Window1.COUNTRY").Props.Value & ".png+\style.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJI4").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Countries\" & RunProj.GetObjFromUniqName("Window1.COUNTRY").Props.Value & ".png+\style.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJI5").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Countries\" & RunProj.GetObjFromUniqName("Window1.COUNTRY").Props.Value & ".png+\style.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJI6").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Countries\" & RunProj.GetObjFromUniqName("Window1.COUNTRY").Props.Value & ".png+\style.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJI7").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Countries\" & RunProj.GetObjFromUniqName("Window1.COUNTRY").Props.Value & ".png+\style.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJI8").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Countries\" & RunProj.GetObjFromUniqName("Window1.COUNTRY").Props.Value & ".png+\style.ini", "ascii")
    Else
      ' The fallback colors only OBJI1 to OBJI8 from the grayscale style.ini, so Image1 keeps
      ' whatever back color it had before.
      RunProj.GetObjFromUniqName("Window1.OBJI1").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Colors\Grayscale\style.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJI2").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Colors\Grayscale\style.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJI3").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Colors\Grayscale\style.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJI4").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Colors\Grayscale\style.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJI5").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Colors\Grayscale\style.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJI6").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Colors\Grayscale\style.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJI7").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Colors\Grayscale\style.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJI8").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Colors\Grayscale\style.ini", "ascii")
    End If
    ' ascent.ini follows the same present-or-grayscale pattern as style.ini, but it targets Text1
    ' and OBJL1 to OBJL8.
    If returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Existfile("Explorerpedia\Countries\" & RunProj.GetObjFromUniqName("Window1.COUNTRY").Props.Value & ".png+\ascent.ini")) = UCase("Yes")) Then
      RunProj.GetObjFromUniqName("Window1.Text1").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Countries\" & RunProj.GetObjFromUniqName("Window1.COUNTRY").Props.Value & ".png+\ascent.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJL1").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Countries\" & RunProj.GetObjFromUniqName("Window1.COUNTRY").Props.Value & ".png+\ascent.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJL2").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Countries\" & RunProj.GetObjFromUniqName("Window1.COUNTRY").Props.Value & ".png+\ascent.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJL3").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Countries\" & RunProj.GetObjFromUniqName("Window1.COUNTRY").Props.Value & ".png+\ascent.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJL4").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Countries\" & RunProj.GetObjFromUniqName("Window1.COUNTRY").Props.Value & ".png+\ascent.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJL5").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Countries\" & RunProj.GetObjFromUniqName("Window1.COUNTRY").Props.Value & ".png+\ascent.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJL6").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Countries\" & RunProj.GetObjFromUniqName("Window1.COUNTRY").Props.Value & ".png+\ascent.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJL7").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Countries\" & RunProj.GetObjFromUniqName("Window1.COUNTRY").Props.Value & ".png+\ascent.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJL8").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Countries\" & RunProj.GetObjFromUniqName("Window1.COUNTRY").Props.Value & ".png+\ascent.ini", "ascii")
    Else
      ' Unlike the style fallback, this branch covers the same nine controls as its Then branch,
      ' Text1 included.
      RunProj.GetObjFromUniqName("Window1.Text1").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Colors\Grayscale\ascent.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJL1").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Colors\Grayscale\ascent.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJL2").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Colors\Grayscale\ascent.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJL3").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Colors\Grayscale\ascent.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJL4").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Colors\Grayscale\ascent.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJL5").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Colors\Grayscale\ascent.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJL6").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Colors\Grayscale\ascent.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJL7").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Colors\Grayscale\ascent.ini", "ascii")
      RunProj.GetObjFromUniqName("Window1.OBJL8").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Colors\Grayscale\ascent.ini", "ascii")
    End If
    ' descent.ini colors only Label1. That back color is set before Label1's text, and the two are
    ' independent.
    If returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Existfile("Explorerpedia\Countries\" & RunProj.GetObjFromUniqName("Window1.COUNTRY").Props.Value & ".png+\descent.ini")) = UCase("Yes")) Then
      RunProj.GetObjFromUniqName("Window1.Label1").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Countries\" & RunProj.GetObjFromUniqName("Window1.COUNTRY").Props.Value & ".png+\descent.ini", "ascii")
    Else
      RunProj.GetObjFromUniqName("Window1.Label1").Props.Backcolor = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Colors\Grayscale\descent.ini", "ascii")
    End If
    ' guide.txt is opened as UTF-8, while every .ini file above is opened as ASCII.
    If returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Existfile("Explorerpedia\Countries\" & RunProj.GetObjFromUniqName("Window1.COUNTRY").Props.Value & ".png+\guide.txt")) = UCase("Yes")) Then
      RunProj.GetObjFromUniqName("Window1.Label1").Props.Text = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Openfile("Explorerpedia\Countries\" & RunProj.GetObjFromUniqName("Window1.COUNTRY").Props.Value & ".png+\guide.txt", "UTF-8")
    Else
      ' With no guide.txt, Label1 gets this fixed caption instead of country text.
      RunProj.GetObjFromUniqName("Window1.Label1").Props.Text = "You may encounter..."
    End If
    If returnBoolean(UCase(RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Existfile("Explorerpedia\Countries\" & RunProj.GetObjFromUniqName("Window1.COUNTRY").Props.Value & ".png+\guide.bmp")) = UCase("Yes")) Then
      ' Image1 is given the path string, not file contents. The path is built the same way as the
      ' Existfile probe, so it names the file that was just found.
      RunProj.GetObjFromUniqName("Window1.Image1").Props.Image = "Explorerpedia\Countries\" & RunProj.GetObjFromUniqName("Window1.COUNTRY").Props.Value & ".png+\guide.bmp"
    Else
      ' The literal text "Nothing" is assigned, not the Visual Basic Nothing value.
      RunProj.GetObjFromUniqName("Window1.Image1").Props.Image = "Nothing"
    End If
    ' Findfile lists the country folder with the "*.*" pattern. The following lines treat the
    ' result as one string whose entries are separated by "; ".
    RunProj.GetObjFromUniqName("Window1.FILES").Props.Value = RunProj.GetObjFromUniqName("_Useful objects._Files and paths").Props.Findfile("Explorerpedia\Countries\" & RunProj.GetObjFromUniqName("Window1.COUNTRY").Props.Value & ".png+", "*.*")
    ' FILEQ holds the number of "; "-separated entries in FILES. Both lines after it read FILES
    ' back, so FILES must be filled first.
    RunProj.GetObjFromUniqName("Window1.FILEQ").Props.Value = RunProj.GetObjFromUniqName("_Useful objects._Text").Props.Splitcount(RunProj.GetObjFromUniqName("Window1.FILES").Props.Value, "; ")
    ' Split is given FILES, the "; " separator and an index from Props.RandomNumber(FILEQ). For
    ' example, with FILES = "a.png; b.png; c.png", FILEQ comes from three entries, and the index
    ' drawn decides which of the three lands in OBJ1.
    RunProj.GetObjFromUniqName("Window1.OBJ1").Props.Value = RunProj.GetObjFromUniqName("_Useful objects._Text").Props.Split(RunProj.GetObjFromUniqName("Window1.FILES").Props.Value, "; ", Props.RandomNumber(RunProj.GetObjFromUniqName("Window1.FILEQ").Props.Value))
    ' Each slot calls RandomNumber on its own, and nothing in this handler keeps two of OBJ1 to
    ' OBJ8 from receiving the same entry.
    RunProj.GetObjFromUniqName("Window1.OBJ2").Props.Value = RunProj.GetObjFromUniqName("_Useful objects._Text").Props.Split(RunProj.GetObjFromUniqName("Window1.FILES").Props.Value, "; ", Props.RandomNumber(RunProj.GetObjFromUniqName("Window1.FILEQ").Props.Value))
    RunProj.GetObjFromUniqName("Window1.OBJ3").Props.Value = RunProj.GetObjFromUniqName("_Useful objects._Text").Props.Split(RunProj.GetObjFromUniqName("Window1.FILES").Props.Value, "; ", Props.RandomNumber(RunProj.GetObjFromUniqName("Window1.FILEQ").Props.Value))
    RunProj.GetObjFromUniqName("Window1.OBJ4").Props.Value = RunProj.GetObjFromUniqName("_Useful objects._Text").Props.Split(RunProj.GetObjFromUniqName("Window1.FILES").Props.Value, "; ", Props.RandomNumber(RunProj.GetObjFromUniqName("Window1.FILEQ").Props.Value))
    RunProj.GetObjFromUniqName("Window1.OBJ5").Props.Value = RunProj.GetObjFromUniqName("_Useful objects._Text").Props.Split(RunProj.GetObjFromUniqName("Window1.FILES").Props.Value, "; ", Props.RandomNumber(RunProj.GetObjFromUniqName("Window1.FILEQ").Props.Value))
    RunProj.GetObjFromUniqName("Window1.OBJ6").Props.Value = RunProj.GetObjFromUniqName("_Useful objects._Text").Props.Split(RunProj.GetObjFromUniqName("Window1.FILES").Props.Value, "; ", Props.RandomNumber(RunProj.GetObjFromUniqName("Window1.FILEQ").Props.Value))
    RunProj.GetObjFromUniqName("Window1.OBJ7").Props.Value = RunProj.GetObjFromUniqName("_Useful objects._Text").Props.Split(RunProj.GetObjFromUniqName("Window1.FILES").Props.Value, "; ", Props.RandomNumber(RunProj.GetObjFromUniqName("Window1.FILEQ").Props.Value))
    RunProj.GetObjFromUniqName("Window1.OBJ8").Props.Value = RunProj.GetObjFromUniqName("_Useful objects._Text").Props.Split(RunProj.GetObjFromUniqName("Window1.FILES").Props.Value, "; ", Props.RandomNumber(RunProj.GetObjFromUniqName("Window1.FILEQ").Props.Value))
    ' Zavershit closes the record opened at the top. With Resume Next in force it is still reached
    ' after any statement above has failed.
    Sobyt.Zavershit()
  End Sub
#End Region
End Module
