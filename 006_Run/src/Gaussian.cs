using System;
namespace Run
{
  class Gaussian
  {
    // maintain state
    static Random r = null;
    /// <summary>
    /// NextGaussian2 and NextGaussian3 each keep their own flag and their own spare value.
    /// </summary>
    static bool use_last_result = false;
    static bool use_last_y2 = false;
    static double z2;
    static double y2;

    /// <summary>
    /// Reseeds the shared static generator with 2, so every new instance restarts the same sequence
    /// and drops any pending spare value.
    /// </summary>
    public Gaussian()
    {
      r = new Random(2);
      use_last_result = false;
      use_last_y2 = false;
      z2 = 0;
      y2 = 0;
    }

    public double NextGaussian1(double mean, double sd)
    {
      double u1 = r.NextDouble();  // uniform dist [0.0, 1.0)
      double u2 = r.NextDouble();  // uniform
      // Box-Muller gives a pair of values, and this method uses only the cosine one.
      double rn = Math.Cos(2 * Math.PI * u1) *
        Math.Sqrt(-2.0 * Math.Log(u2));  // regular stand normal
      return mean + (rn * sd);
    }

    public double NextGaussian2(double mean, double sd)
    {
      // Each pair of uniforms yields two normals, so every other call returns the stored sine
      // value without drawing.
      if (use_last_result == false)
      {
        double u1 = r.NextDouble();  // uniform dist [0.0, 1.0)
        double u2 = r.NextDouble();  // uniform
        double x = Math.Cos(2 * Math.PI * u1);
        double y = Math.Sin(2 * Math.PI * u1);
        double wrk = Math.Sqrt(-2.0 * Math.Log(u2));
        double z1 = x * wrk;
        z2 = y * wrk; // save second value in static for next call
        use_last_result = true;
        return mean + (z1 * sd);
      }
      else
      {
        use_last_result = false;
        return mean + (z2 * sd);
      }
    }

    public double NextGaussian3(double mean, double sd)
    {
      double z1;
      if (use_last_y2) // use value from previous call
      {
        z1 = y2;
        use_last_y2 = false;
      }
      else
      {
        double x1, x2, w;
        do
        {
          x1 = 2.0 * r.NextDouble() - 1.0; // make double in [-1.0, +1.0)
          x2 = 2.0 * r.NextDouble() - 1.0;
          w = x1 * x1 + x2 * x2;
        } while (w >= 1.0);
        w = Math.Sqrt((-2.0 * Math.Log(w)) / w);
        z1 = x1 * w;  // Box-Muller pairs x1, x2 
        y2 = x2 * w;  // save ramdom numbers for next call
        use_last_y2 = true;
      }
      return mean + (z1 * sd);
    }

  } // clas
} // ns
