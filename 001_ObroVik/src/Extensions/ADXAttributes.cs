using System;

namespace ObroVik.Extensions
{
 /// <summary>
 /// Names the toolbox icons of a component (the resource names of its large and small icon).
 /// </summary>
 [AttributeUsage(AttributeTargets.Class, AllowMultiple = false, Inherited = false)]
 internal sealed class ADXToolBoxItemAttribute : Attribute
 {
  private readonly Type componentType;
  private readonly string iconName;
  private readonly string smallIconName;

  public ADXToolBoxItemAttribute(Type componentType, string iconName, string smallIconName)
  {
   this.componentType = componentType;
   this.iconName = iconName;
   this.smallIconName = smallIconName;
  }
  public Type ComponentType
  {
   get { return componentType; }
  }
  public string IconName
  {
   get { return iconName; }
  }
  public string SmallIconName
  {
   get { return smallIconName; }
  }
 }

 /// <summary>
 /// Marks a property that the visual designer shows and edits.
 /// </summary>
 [AttributeUsage(AttributeTargets.Property, AllowMultiple = false, Inherited = true)]
 internal sealed class SupportedInVisualDesignerAttribute : Attribute
 {
  public SupportedInVisualDesignerAttribute()
  {
  }
 }
}
