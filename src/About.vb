Public Class About
    'The program's about window, opened from File, About and from the tray menu.
End Class
