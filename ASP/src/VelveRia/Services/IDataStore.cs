/*
 * Declares an asynchronous store of T items addressed by string id. It offers add, update, delete,
 * single fetch and list fetch.
 */
using System.Collections.Generic;
using System.Threading.Tasks;

namespace VelveRia.Services
{
    public interface IDataStore<T>
    {
        Task<bool> AddItemAsync(T item);
        Task<bool> UpdateItemAsync(T item);
        Task<bool> DeleteItemAsync(string id);
        Task<T> GetItemAsync(string id);
        Task<IEnumerable<T>> GetItemsAsync(bool forceRefresh = false);
    }
}
