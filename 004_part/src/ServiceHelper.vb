Friend Class ServiceHelper

End Class
