/*
 * Enumerates four query kinds, QueryMensaje, QuerySiNo, QueryTexto and QueryLista, with implicit
 * values 0 to 3.
 */
namespace KitWindowManager.Models
{
    public enum RobotQuery
    {
        QueryMensaje,
        QuerySiNo,
        QueryTexto,
        QueryLista
    }
}
