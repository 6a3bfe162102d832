using System;
using System.Collections.Generic;
using System.Threading.Tasks;
using Autodesk.Revit.UI;
using LightInject;
using RevitInteractionContracts.Query;

namespace RevitInteractionLibrary.Query
{
    /// <summary>
    /// Routes each query to the handler registered in LightInject for the contracts'
    /// IQueryHandler&lt;query type, TResult&gt;, the interface 004's handlers implement.
    /// </summary>
    public class QueryExecutor : IQueryExecutor
    {
        //создатель классов query
        private readonly IServiceFactory factory;

        public QueryExecutor(IServiceFactory factory)
        {
            this.factory = factory;
        }

        //конструируем объект запроса
        public TResult Handle<TResult>(IQuery<TResult> query)
        {
            //получаем тип объекта запроса
            var queryType = query.GetType();
            //создаем обработчик, интерфейсы закладываем в тип
            var queryHandlerType = typeof(RevitInteractionContracts.Query.IQueryHandler<,>).MakeGenericType(queryType, typeof(TResult));
            //создаем его через LightInject
            dynamic handler = null;
            handler = factory.GetInstance(queryHandlerType);
            // The dynamic call binds Handle to the concrete query type at run time; a missing
            // registration or a mismatched handler fails here rather than at compile time.
            TResult returnResult = handler.Handle((dynamic)query);
            return returnResult;
        }

        /// <summary>
        /// Runs the handler through the work queue: at once on Revit's API thread, else once Revit
        /// runs the queue.
        /// </summary>
        public Task<TResult> HandleAsync<TResult>(IQuery<TResult> query)
        {
            return WorkQueue.Run(() => Handle(query));
        }

        /// <summary>
        /// Builds one "property: value" line per public property of the query; string arrays are
        /// joined as "a, b, ", with the trailing separator kept.
        /// </summary>
        private void LogException<TResult>(Exception exception, Type queryHandlerType, IQuery<TResult> query)
        {
            var queryType = query.GetType();
            //получим массив свойств
            IList<System.Reflection.PropertyInfo> props = new List<System.Reflection.PropertyInfo>(queryType.GetProperties());
            var preText = "\n";
            //проходим по свойствам объекта
            foreach (var propertyInfo in props)
            {
                //значение свойства
                object propertyValue = propertyInfo.GetValue(query);
                //значение в строковом типе для отображения
                string displayText = "";
                //если массив
                if (propertyValue is string[] values)
                {
                    //проходим по значениям
                    foreach (var value in values)
                    {
                        //добавляем в строку
                        displayText += $"{value}, ";
                    }
                }
                else
                {
                    //добавляем пришедшее значение в строку
                    displayText = $"{propertyValue}";
                }
                //информация о свойстве
                preText += $"{propertyInfo}: {displayText}\n";
            }
        }
    }
}
