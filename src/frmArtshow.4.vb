Partial Friend Class frmArtshow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public gives this button no wider reach than Friend, because the enclosing class is itself
    ''' Friend.
    ''' </summary>
    Public WithEvents bPupdate As System.Windows.Forms.Button
End Class
