/*
 * Gathers every registration the add-in needs into one LightInject registry by running the
 * command, query and service composition roots and then the one from RevitInteractionContracts.
 */
using LightInject;

namespace CW_Revit
{
    public class CompositionRoot : ICompositionRoot
    {
        public void Compose(IServiceRegistry serviceRegistry)
        {
            //ICompositionRoot implementations in Revit Addin
            serviceRegistry.RegisterFrom<CommandsCompositionRoot>();
            serviceRegistry.RegisterFrom<QueriesCompositionRoot>();
            serviceRegistry.RegisterFrom<ServicesCompositionRoot>();

            //ICompositionRoot of RevitInteractionContracts
            serviceRegistry.RegisterFrom<RevitInteractionContracts.CompositionRoot>();
        }
    }
}
