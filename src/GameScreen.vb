<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GameScreen
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each call packs two 16-bit channel levels into dwVolume: the low word is the left channel
    ''' and the high word is the right, each from 0 to &amp;HFFFF. Both channels at half is
    ''' &amp;H7FFF7FFF, and left full with right muted is &amp;H0000FFFF. Full volume on both
    ''' channels is 4294967295, which is more than Integer can hold, so the parameter is UInteger.
    ''' In VB the literal must be written &amp;HFFFFFFFFUI, because a plain &amp;HFFFFFFFF is the
    ''' Integer -1. A return of zero means success; any other value is an error code.
    ''' </summary>
    Private Declare Function waveOutSetVolume Lib "winmm.dll" (ByVal hwo As IntPtr, ByVal dwVolume As UInteger) As UInteger
    ''' <summary>
    ''' The current level comes back through ByRef in the same packed layout. The left channel is
    ''' pdwVolume And &amp;HFFFF, and the right is pdwVolume &gt;&gt; 16. Only trust the value when
    ''' the function returns zero.
    ''' </summary>
    Private Declare Function waveOutGetVolume Lib "winmm.dll" (ByVal hwo As IntPtr, ByRef pdwVolume As UInteger) As UInteger
End Class
