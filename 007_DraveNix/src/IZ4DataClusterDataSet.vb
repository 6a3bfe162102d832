' IZ4DataClusterDataSet: the data set the cluster window's designer (Form1) places behind a BindingSource that
' nothing reads. Written from that designer; the original typed data set is not in the repository.
Public Class IZ4DataClusterDataSet
    Inherits DataSet
End Class
