' The start (TPV) opens the till's own windows by name, and the tests (Pruebas) check them: both
' build them on the till's shared state (App.SalesGlobals), which is the part's own (Friend).
<Assembly: Runtime.CompilerServices.InternalsVisibleTo("TPV")>
<Assembly: Runtime.CompilerServices.InternalsVisibleTo("Pruebas")>
