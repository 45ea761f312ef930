// Stand-in for CrystalDecisions.CrystalReports.Engine (plain): a report document whose
// definition holds the sections and parameter fields that a loaded report would have. No report
// is rendered: the renderer is not rebuilt.
using System.Collections.Generic;
using System.ComponentModel;
using CrystalDecisions.Shared;

namespace CrystalDecisions.CrystalReports.Engine
{
    public class ReportDocument : Component
    {
        public ReportDefinition ReportDefinition { get; } = new ReportDefinition();
        public DataDefinition DataDefinition { get; } = new DataDefinition();
    }

    /// <summary>Base of the typed reports that the report designer generates.</summary>
    public class ReportClass : ReportDocument
    {
        public virtual string ResourceName { get; set; }
        public virtual bool NewGenerator { get; set; }
        public virtual string FullResourceName { get; set; }
    }

    public class ReportDefinition
    {
        public Sections Sections { get; } = new Sections();
    }

    public class Sections
    {
        internal readonly List<Section> items = new List<Section>();

        public Section this[int index] { get { return items[index]; } }
    }

    public class Section
    {
        public string Name { get; set; }
    }

    public class DataDefinition
    {
        public ParameterFieldDefinitions ParameterFields { get; } = new ParameterFieldDefinitions();
    }

    public class ParameterFieldDefinitions
    {
        internal readonly List<ParameterFieldDefinition> items = new List<ParameterFieldDefinition>();

        public ParameterFieldDefinition this[int index] { get { return items[index]; } }
    }

    public class ParameterFieldDefinition : IParameterField
    {
        public string Name { get; set; }
    }
}
