Imports System.Data.Entity.Core.Metadata.Edm
Imports System.Data.Entity.Core.Objects.DataClasses

' EF6 maps the classes of talraTroModel.Context.vb through these attributes and the embedded
' talraTroModel.csdl/.ssdl/.msl: one attribute for the model, one per association.
<Assembly: EdmSchemaAttribute()>
<Assembly: EdmRelationshipAttribute("talraTroModel", "PLUG_ID", "PLUGS", RelationshipMultiplicity.One, GetType(talraTroModel.PLUGS), "ENERGY", RelationshipMultiplicity.Many, GetType(talraTroModel.ENERGY), True)>
<Assembly: EdmRelationshipAttribute("talraTroModel", "ZONE_ID", "ZONES", RelationshipMultiplicity.ZeroOrOne, GetType(talraTroModel.ZONES), "PLUGS", RelationshipMultiplicity.Many, GetType(talraTroModel.PLUGS))>
<Assembly: EdmRelationshipAttribute("talraTroModel", "SCENARIO_ID", "SCENARIOS", RelationshipMultiplicity.One, GetType(talraTroModel.SCENARIOS), "SCENARIO_UNITS", RelationshipMultiplicity.Many, GetType(talraTroModel.SCENARIO_UNITS))>
