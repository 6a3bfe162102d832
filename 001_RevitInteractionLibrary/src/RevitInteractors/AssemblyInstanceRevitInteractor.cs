/*
 * Reads and places Revit assembly instances for the contracts layer. Queries select instances
 * whose type name matches an AssemblyType found from typeId, and convert them with
 * RvtToCwConverter to light or minimal models. Placement puts an instance at a point in one
 * transaction. A second transaction then rotates it about a vertical axis toward the requested
 * angle and writes changed parameter values. The batch overload runs this once per request.
 */
using RevitInteractionContracts.Response;
using RevitInteractionContracts.Requests;
using RevitInteractionContracts.MinimalModels;
using System.Collections.Generic;
using Autodesk.Revit.DB;
using RevitInteractionContracts.LightModels;
using RevitInteractionContracts.Models;
using RevitInteractionContracts.RevitInteractors;
using System.Linq;
using System.Windows.Media.Media3D;

namespace RevitInteractionLibrary.RevitInteractors
{
    public class AssemblyInstanceRevitInteractor : RevitInteractorBase, IAssemblyInstanceRevitInteractor
    {
        public IEnumerable<CW_AssemblyInstanceLight> GetByType(string documentTitle, string typeId)
        {
            var document = GetDocument(documentTitle);
            var resultElements = new List<CW_AssemblyInstanceLight>();
            AssemblyType assemblyType = null;
            // typeId is read as an integer element id when it parses, otherwise as a unique id
            // string; null or empty returns the empty list.
            if (int.TryParse(typeId, out var id))
            {
                assemblyType = document.GetElement(new ElementId(id)) as AssemblyType;
            }
            else if (!string.IsNullOrEmpty(typeId))
            {
                assemblyType = document.GetElement(typeId) as AssemblyType;
            }
            else
            {
                return resultElements;
            }

            var assemblyInstanceCollector = new FilteredElementCollector(document).WherePasses(
                      new ElementClassFilter(typeof(AssemblyInstance))).Cast<AssemblyInstance>();
            if (assemblyInstanceCollector != null)
            {
                // Instances are matched by type name, not by id; a typeId naming no AssemblyType
                // leaves assemblyType null and the result empty.
                if (assemblyType != null)
                {
                    var instances = assemblyInstanceCollector.Where(x => x.AssemblyTypeName == assemblyType.Name);
                    foreach (var x in instances)
                    {
                        var newLight = RvtToCwConverter.SetAssemblyInstanceLightData(
                                new CW_AssemblyInstanceLight(), x);
                        // Null conversions are left out.
                        if (newLight != null)
                        {
                            resultElements.Add(newLight);
                        }
                    }
                }
            }
            return resultElements;
        }

        public CW_AssemblyInstanceLight Post(int typeId, Point3D location, double rotation, IEnumerable<CW_Parameter> parameters)
        {
            var document = GetDocument("");
            // Coordinates are copied unchanged, so location must already be in Revit's internal
            // units.
            var point = new XYZ(location.X, location.Y, location.Z);
            AssemblyInstance assembly = null;
            using (Transaction t = new Transaction(document, "Create new assembly instance"))
            {
                if (t.Start() == TransactionStatus.Started)
                {
                    assembly = AssemblyInstance.PlaceInstance(document, new ElementId(typeId), point);
                }
                t.Commit();
            }

            // Placement is committed before members are read; if no instance was placed,
            // everything below is skipped and null is returned.
            if (assembly != null)
            {
                double rot = 0.0;
                // Current rotation comes from the first FamilyInstance member; with no such member
                // it stays 0.0, so the whole requested rotation is applied.
                foreach (var idAssembly in assembly.GetMemberIds())
                {
                    var elem = document.GetElement(idAssembly);
                    if (elem is FamilyInstance fi)
                    {
                        rot = ElementCollector.GetElementRotation(elem);
                        break;
                    }
                }
                // The difference is requested minus current, in the units GetElementRotation
                // returns. The assembly is rotated when this is non-zero. Example: current
                // 1.0, requested 0.4 gives a -0.6 rotation about a vertical axis through the
                // placement point; current 0.4, requested 1.0 gives a 0.6 rotation.
                var rotationChange = rotation - rot;
                // A second transaction opens only when there is a rotation or parameters to write;
                // parameters must not be null, which the batch Post ensures by passing an empty
                // list.
                if (rotationChange != 0 || parameters.Any())
                {
                    using (Transaction t = new Transaction(document, "Set assembly instance data"))
                    {
                        if (t.Start() == TransactionStatus.Started)
                        {
                            if (rotationChange != 0)
                            {
                                // The axis runs one unit up from the placement point, and
                                // RotateElement takes the angle in radians.
                                var axis = Line.CreateBound(point, point.Add(XYZ.BasisZ));
                                ElementTransformUtils.RotateElement(
                                    document, assembly.Id, axis, rotationChange);
                            }
                            if (parameters.Any())
                            {
                                foreach (var param in parameters)
                                {
                                    // The parameter set is scanned again for each requested
                                    // parameter; the first parameter with a matching id is handled
                                    // and the scan stops.
                                    var iterator = assembly.Parameters.ForwardIterator();

                                    while (iterator.MoveNext())
                                    {
                                        if (iterator.Current is Parameter par)
                                        {
                                            if (par.Id.IntegerValue == param.Id.IntegerValue)
                                            {
                                                var v = ParameterCollector.GetParameterValueAsString(par);
                                                // Comparing the current string value skips writes
                                                // that would change nothing; a requested id with no
                                                // matching parameter is ignored.
                                                if (v == param.Value)
                                                {
                                                    break;
                                                }
                                                ParameterCollector.SetParameter(par, param.Value);
                                                break;
                                            }
                                        }
                                    }
                                }
                            }
                        }

                        t.Commit();
                    }
                }
                // Light data is built after both transactions, so it reflects the rotation and
                // parameter changes.
                var newLight = RvtToCwConverter.SetAssemblyInstanceLightData(
                                                  new CW_AssemblyInstanceLight(), assembly);
                return newLight;
            }

            return null;
        }

        public IEnumerable<CW_AssemblyInstanceLight> GetByTypeLight(string documentTitle, string typeId)
        {
            // Returns exactly what GetByType returns.
            return GetByType(documentTitle, typeId);
        }

        /// <summary>
        /// Same selection as GetByType: instances whose type name is the name of the type found by
        /// element id or unique id; an empty typeId gives an empty list.
        /// </summary>
        public IEnumerable<CW_AssemblyInstanceMinimal> GetByTypeMinimal(string documentTitle, string typeId)
        {
            var document = GetDocument(documentTitle);
            // GetElement resolves typeId through the base class; anything that is not an
            // AssemblyType gives an empty list.
            var assemblyType = GetElement(document, typeId) as AssemblyType;
            if (assemblyType == null)
            {
                return new List<CW_AssemblyInstanceMinimal>();
            }

            // ToList evaluates the query before returning, so callers get a fixed list rather than
            // a query over the collector.
            return new FilteredElementCollector(document).WherePasses(new ElementClassFilter(typeof(AssemblyInstance)))
                .Cast<AssemblyInstance>()
                .Where(x => x.AssemblyTypeName == assemblyType.Name)
                .Select(x => (CW_AssemblyInstanceMinimal)RvtToCwConverter.ConvertElementToCW_ElementMinimal(x))
                .ToList();
        }

        /// <summary>
        /// Places one assembly per request, in order; a request whose placement gives null gets a
        /// response with no assembly.
        /// </summary>
        public IEnumerable<CreateAssemblyInstanceResponse> Post(IEnumerable<CreateAssemblyInstanceRequest> requests)
        {
            // ToList places every assembly during this call; without it, placement would happen
            // only when the caller enumerated the result, and again on each enumeration.
            return requests.Select(r => new CreateAssemblyInstanceResponse
            {
                AssemblyInstance = Post(r.TypeId, r.Location, r.Rotation, r.Parameters ?? new List<CW_Parameter>())
            }).ToList();
        }
    }
}
