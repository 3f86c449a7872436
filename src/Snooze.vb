Public Class Snooze
    'Sets the snooze length in minutes (NumericUpDown1), which the alert's Snooze reads.
End Class
