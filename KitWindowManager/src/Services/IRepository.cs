using System.Collections.Generic;

namespace KitWindowManager.Services
{
    /// <summary>
    /// T is the entity type and TI the type of its identifier. Save is declared separately from
    /// Add.
    /// </summary>
    public interface IRepository<T, TI>
    {
        /// <summary>
        /// Gets all from T, Table.
        /// </summary>
        /// <returns>Collection of T.</returns>
        List<T> FindAll();

        /// <summary>
        /// Gets one instance from T.
        /// </summary>
        /// <param name="id">Identifier for T.</param>
        /// <returns>Instance of T.</returns>
        T FindById(TI id);

        /// <summary>
        /// Saves the changes made to the context.
        /// </summary>
        void Save();

        /// <summary>
        /// Adds the specified instance.
        /// </summary>
        /// <param name="instance">The instance.</param>
        void Add(T instance);
    }
}
