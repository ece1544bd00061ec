Option Strict Off
Option Explicit On

'=========================================================
'== Pilha do processamento: o77Processamento cria uma, sem
'== chamar membro algum.
'=========================================================
Friend Class o77ObjPilha
End Class
