'The search text dialog of Form14. OK and Cancel close it through their DialogResult.
Public Class Dialog3

End Class
