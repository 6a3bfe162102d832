/*
 * Feeds one LightInject registry with this assembly's controller registrations and then with those
 * from CW_Revit.CompositionRoot, so one container holds both.
 */
using LightInject;
using RevitInteractionContracts;

namespace CW_API
{
    public class CompositionRoot : ICompositionRoot
    {
        public void Compose(IServiceRegistry serviceRegistry)
        {
            serviceRegistry.RegisterFrom<ControllersCompositionRoot>();
            serviceRegistry.RegisterFrom<CW_Revit.CompositionRoot>();
        }
    }
}
